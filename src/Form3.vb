<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each field below is declared WithEvents, so any method whose Handles clause names the field
    ''' is attached to whatever object the field currently holds. Assigning a different object moves
    ''' those handlers to it, and setting the field to Nothing detaches them. Friend access lets
    ''' other code in the same assembly reach these controls directly.
    ''' </summary>
    Friend WithEvents ToolStripContainer1 As ToolStripContainer
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents FileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LibrettoDaPDFToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SalvaConNomeToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' A FolderBrowserDialog is a component rather than a control, so it takes no space on the
    ''' form. Its chosen folder should be read from SelectedPath only after ShowDialog returns
    ''' DialogResult.OK.
    ''' </summary>
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents ToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents DaPDFToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DaDATToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DaTXTToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DaClipBoardToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ModificaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RinumeraStazioneToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ImportaRighe8DaTAFToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RiordinaPuntiStazioneToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Separators are declared WithEvents like the menu items, though they raise only ordinary item
    ''' events such as Click.
    ''' </summary>
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents Riga09ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripButton10 As ToolStripButton
    Friend WithEvents ToolStripButton11 As ToolStripButton
    Friend WithEvents ToolStripButton12 As ToolStripButton
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents ToolStripButton13 As ToolStripButton
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents ToolStripButton14 As ToolStripButton
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator11 As ToolStripSeparator
    Friend WithEvents ToolStripButton15 As ToolStripButton
    Friend WithEvents ToolStripSeparator12 As ToolStripSeparator
    Friend WithEvents ToolStripButton16 As ToolStripButton
    Friend WithEvents ToolStripSeparator13 As ToolStripSeparator
    Friend WithEvents ToolStripButton17 As ToolStripButton
    Friend WithEvents ToolStripSeparator14 As ToolStripSeparator
    Friend WithEvents ToolStripButton18 As ToolStripButton
    Friend WithEvents ToolStripButton19 As ToolStripButton
    Friend WithEvents ToolStripButton20 As ToolStripButton
    Friend WithEvents ToolStripButton21 As ToolStripButton
    Friend WithEvents ToolStripSeparator15 As ToolStripSeparator
    Friend WithEvents LibrettoDATDaDXFToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents InserisciSeparatoreDiBloccoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripButton22 As ToolStripButton
    Friend WithEvents ToolStripButton23 As ToolStripButton
    Friend WithEvents ToolStripButton3 As ToolStripButton

    ''' <summary>
    ''' NomePF1 is a Public field, not a property, so any code holding a Form3 reference can read or
    ''' replace it without raising any notification. It holds Nothing until something assigns it, so
    ''' readers must handle that case.
    ''' </summary>
    Public NomePF1 As String

End Class
