<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the designer setup so that every WithEvents control below exists before the form is
    ''' shown or its fields are used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally guarantees that the base form releases its window and child controls even if
        ' disposing the container throws.
        Try
            ' disposing is False when reached from the finalizer, where other managed objects may
            ' already be gone, so the container is touched only on an explicit Dispose call; a
            ' Nothing container is skipped.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these controls; assigning a new object to one of
    ''' these fields moves those handlers onto it.
    ''' </summary>
    Friend WithEvents AdditionalCommentsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PrintDialog2 As PrintDialog
    Friend WithEvents PrintDocument2 As Printing.PrintDocument
    Friend WithEvents SettingsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LaptopFormatToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DesktopFormatToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents ElementsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ImportToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExportToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ComboBox3 As ComboBox
    Friend WithEvents CreateEditToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents TextBox17 As TextBox
    Friend WithEvents EditFormToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SaveCompletedFormToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OpenBlankFormToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PrintDocument3 As Printing.PrintDocument
    Friend WithEvents ComboBox4 As ComboBox
    Friend WithEvents TextBox18 As TextBox
    Friend WithEvents Button7 As Button
    Friend WithEvents TextBox19 As TextBox
    Friend WithEvents AnalysisToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Button8 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents Button10 As Button

    ''' <summary>
    ''' VB array bounds are inclusive, so Item, Comment and Entry each hold 1001 slots, indices 0
    ''' through 1000, and every slot starts as Nothing.
    ''' </summary>
    Public Item(1000) As String
    Public Title As String
    Public Namex As String
    Public Comment(1000) As String
    ''' <summary>
    ''' Public fields can be read and set directly by any code holding this form; numeric ones start
    ''' at 0 and strings at Nothing.
    ''' </summary>
    Public Countitem As Integer
    Public Datecheck As Date
    Public Defmark As Integer
    Public Trainer As String
    Public Other As String
    Public ArnNumber1 As String
    Public ArnNumber2 As String
    Public ArnNumber3 As String
    Public Seat As String
    Public Result As String
    Public Mark1 As String
    Public Mark2 As String
    Public Mark3 As String
    Public Mark4 As String
    Public Mark5 As String
    Public Morecomments As String
    Public Pages As Integer
    Public pageno As Integer
    Public Longest As Integer
    Public Listcount As Integer
    ''' <summary>
    ''' Elements holds 10001 slots, indices 0 through 10000.
    ''' </summary>
    Public Elements(10000) As String
    Public Unlocked As String
    Public Resd As Decimal
    Public Res As String
    Public Code1 As Integer
    Public Code2 As Integer
    Public Compname As String
    Public Unlockcount As Integer
    Public Receipt As String
    Public Todayx As String
    Public Misc As String
    Public selxx As Integer
    Public Linesprinted As Integer
    Public Remainder As Integer
    Public Entry(1000) As String
    ''' <summary>
    ''' These private counters start at 0 and, being fields, keep their value between calls until
    ''' code resets them.
    ''' </summary>
    Private _lineIndex As Integer
    Private FormPrintPageIndex As Integer
End Class
