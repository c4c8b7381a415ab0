' Declares part of a Windows Forms window. Its constructor builds the designer controls through
' InitializeComponent, and Dispose releases the component container before disposing the base
' form. The class also holds event-bound toolbar and menu controls and fixed column positions for
' a 14-column grid. Further fields record the current and departed grid cells, a deleted row, a
' loading flag and the results of a help lookup.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmContasst
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if releasing the components throws.
        Try
            ' components stays Nothing when no designer component was added, and it is released
            ' only on an explicit Dispose, not during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdHlp2 As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TrasferisciSuHelpLogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdStatistica As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatisticaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AiutoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManualeRapidoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InviaSegnalazioneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AiutoWebToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FoglioRiepilogativoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AltriExportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ' indici di colonna della griglia
    Private Const GRD_NCOLS As Integer = 14
    ''' <summary>
    ''' The indices run from 0 to 13 without gaps, so GRD_NCOLS (14) equals the last index plus one.
    ''' Adding a column means shifting the later indices and raising the count.
    ''' </summary>
    Private Const COL_QSONUM As Integer = 0
    Private Const COL_RSTD As Integer = 1
    Private Const COL_DATE As Integer = 2
    Private Const COL_TIME As Integer = 3
    Private Const COL_MHZ As Integer = 4
    Private Const COL_MODE As Integer = 5
    Private Const COL_CALL As Integer = 6
    Private Const COL_RST As Integer = 7
    Private Const COL_PROG As Integer = 8
    Private Const COL_LOC As Integer = 9
    Private Const COL_MOLT As Integer = 10
    Private Const COL_QRB As Integer = 11
    Private Const COL_QRBTOT As Integer = 12
    Private Const COL_NOTE As Integer = 13

    Private rowLeave As Integer
    Private rowCurrent As Integer
    Private colLeave As Integer
    Private colCurrent As Integer

    ''' <summary>
    ''' Starts at -1, which no zero-based row index can equal.
    ''' </summary>
    Private rowDeleted As Integer = -1
    Private gridIsLoading As Boolean

    Private bManageHlp As Boolean   ' stato di servizio per l'hlp

    ' Patch per HelpLog - evita bug di rientro su Load...
    Private risultatoRicercaHlp(10) As CONTASST_BAS.HelpLoglightType
    Private Const HELPLOG_PATTERN As Integer = 0
    Private Const HELPLOG_ESATTO As Integer = 1
    Private Const HELPLOG_PARZIALE As Integer = 2

End Class
