Imports System.IO.Compression


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets any handler in this class bind through a Handles clause on the field
    ''' name. Renaming or removing a field breaks those clauses at compile time. Assigning a
    ''' different control to a field moves its Handles-bound handlers off the old control and onto
    ''' the new one.
    ''' </summary>
    Friend WithEvents ToolStripContainer1 As ToolStripContainer
    ''' <summary>
    ''' Friend scope exposes these controls to every type in the assembly, so other code there can
    ''' read and change them directly. Their names are therefore not private to this form.
    ''' </summary>
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents FileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LibrettoDaPDFToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SalvaConNomeToolStripMenuItem As ToolStripMenuItem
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
    ''' Unlike the controls above, this is a plain public field that raises no events, so nothing is
    ''' notified when it changes. It stays Nothing until some code assigns it. VB's = operator
    ''' treats Nothing as equal to an empty string, but calling a String method on it while it is
    ''' Nothing throws.
    ''' </summary>
    Public NomePF1 As String

End Class
