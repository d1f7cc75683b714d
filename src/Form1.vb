<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' SyncLock on Nothing throws at run time, so this needs an object before any thread locks on
    ''' it. A lock only keeps out code that locks this same instance.
    ''' </summary>
    Private logfileSyncLock As Object
    Private ProgramStartTime As String   ' String containing program start time, format: yyyyMMddHHmmssf
    Private XMLOutputFileName As String  ' File name to save retrieved system data to in xml format (App path)
    Private CSVOutputFileName As String  ' File name to save retrieved system data to in csv format (App path)
    Private CallStatusOutputFileName As String

    Private LastMouseClickTime As Double  ' used to measure time between mouse clicks.
    Private dgv_ToolStripMenuItem As ToolStripMenuItem  ' menu item to correespond with each of the menu items that can be placed in the dgv_ContextMenuStrip
    ''' <summary>
    ''' Both start as Nothing. Calling a String member such as Length or Split on one before it is
    ''' assigned throws NullReferenceException.
    ''' </summary>
    Private AllColumnsUnHide As String
    Private AllColumnsHide As String

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

End Class
