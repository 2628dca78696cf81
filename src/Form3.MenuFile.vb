' Declares part of Form3, receiving Click events from FileToolStripMenuItem.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The Handles clause wires this to the menu item's Click event.
    ''' </summary>
    Private Sub FileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FileToolStripMenuItem.Click

    End Sub

End Class
