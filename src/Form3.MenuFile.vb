Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clicking the File menu item runs this empty handler, so nothing changes.
    ''' </summary>
    Private Sub FileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FileToolStripMenuItem.Click

    End Sub

End Class
