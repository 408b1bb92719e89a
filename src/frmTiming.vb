' Designer half of a timing form: it declares the form's controls and its serial-port, data and
' buffer fields, with several values taken from My.Settings when the instance is created. The
' constructor calls InitializeComponent first, so the controls exist before any other setup runs.
' Dispose frees the component container and then always passes on to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmTiming
    Inherits System.Windows.Forms.Form

    'Windows Form Designer benötigt diese Komponente.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are declared WithEvents, handlers with Handles clauses are attached to
    ''' whichever object is currently assigned to each field.
    ''' </summary>
    Friend WithEvents mnuGuideAuto As ToolStripMenuItem
    Friend WithEvents ilstTiming As ImageList
    Friend WithEvents spcCurrent As SplitContainer
    Friend WithEvents dgvCurrent As DataGridView
    Friend WithEvents lblRunTime As Label
    Friend WithEvents lblClass As Label
    Friend WithEvents lblNPC As Label
    Friend WithEvents lblName As Label
    Friend WithEvents lblBIB As Label
    Friend WithEvents lblSB As Label
    Friend WithEvents spSB As IO.Ports.SerialPort
    Friend WithEvents timBreak As Timer
    Friend WithEvents mnuRuntimeBreak As ToolStripTextBox

    Dim dtStatus As DataTable
    Dim dtFinCompFilter As DataTable
    Dim dtFinCategoryFilter As DataTable
    Dim dicRT As New Dictionary(Of String, Long)
    Dim blnRTStop As Boolean = False
    Public rwStatus() As DataRow

    Dim timyUsb As New Alge.TimyUsb
    Dim sBibCurr As String = ""
    Dim dFact As Double = 0.0
    Dim dFTPrev As Double = 0.0

    'SplitBox
    Dim connRAC As New OleDb.OleDbConnection
    Dim _commandBuilder As Data.OleDb.OleDbCommandBuilder
    Dim _dataAdapter As Data.OleDb.OleDbDataAdapter
    Dim _dataSet As New DataSet
    Dim _finishedView As New DataView
    ''' <summary>
    ''' Field initializers run once, when the instance is created, so later changes to the setting
    ''' do not reach an already open form.
    ''' </summary>
    Dim iRuns As Integer = My.Settings.intRun
    Dim sCurrentValue As String = ""
    Dim sFinishedValue As String = ""
    Dim _category As String = ""

    'Split Time SplitBox
    Dim sT1C0 As String = My.Settings.strT1C0
    ''' <summary>
    ''' These split-time strings are also copied from My.Settings at creation, while sT1C3 and sT1C4
    ''' are Public so code outside the form can read or replace them.
    ''' </summary>
    Dim sT1C1 As String = My.Settings.strT1C1
    Dim sT1C2 As String = My.Settings.strT1C2
    Public sT1C3 As String = My.Settings.strT1C3
    Public sT1C4 As String = My.Settings.strT1C4

    'SafeBox
    'Variables for Diagnosis
    Dim _sbBuffer As String = ""
    ''' <summary>
    ''' Both markers are built from character codes with Chr, which maps codes 128 to 255 through
    ''' the system ANSI code page.
    ''' </summary>
    Dim sSBStart As String = Chr(255) & Chr(255) & Chr(255) & vbTab & Chr(1)
    Dim sSBEnd As String = Chr(3) & Chr(0)
    Dim sSBBib As String = ""
    Dim sSBName As String = ""
    Dim sSBNat As String = ""
    Dim sSBClass As String = ""
    Dim _paddingChar As Char = "0"c
    Dim _index As Integer = 0
    Dim iBreak As Integer = 0

    'Timing Ports
    Dim spPort1 As New System.IO.Ports.SerialPort
    Dim spPort2 As New System.IO.Ports.SerialPort

    Const ReadBufferSize1 As Integer = 16
    ''' <summary>
    ''' VB array bounds are inclusive, so an upper bound of ReadBufferSize1 - 1 (15) gives exactly
    ''' 16 bytes, indexes 0 to 15.
    ''' </summary>
    Dim ReadBuffer1(ReadBufferSize1 - 1) As Byte
    Dim sReadBuffer1 As String

    Const ReadBufferSize2 As Integer = 16
    Dim ReadBuffer2(ReadBufferSize2 - 1) As Byte
    Dim sReadBuffer2 As String


    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The component container is released only on an explicit Dispose (disposing True).
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Being in Finally, the base form is disposed even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
