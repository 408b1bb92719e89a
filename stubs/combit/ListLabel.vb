' Stand-in for combit's List & Label 22 report engine, a renderer that cannot be had here. Print
' writes the preview file as plain text (the page variables, then each table of the data source
' with its rows); the preview control shows that text; the designer is not there.
Imports System.ComponentModel
Imports System.IO

Namespace Global.combit.ListLabel22

    Public Enum LlPrintMode
        Preview = 1
    End Enum

    Public Enum LlProject
        List = 2
    End Enum

    Public Enum LlOptionString
        PreviewFile = 46
    End Enum

    Public Enum LlLanguage
        English = 1
    End Enum

    Public Enum LlUnits
        Millimeter = 5
    End Enum

    Public Enum LlButtonState
        Enabled = 1
    End Enum

    Public Class AutoDefineNewPageEventArgs
        Inherits EventArgs
    End Class

    Public Class VariableCollection
        Friend ReadOnly Values As New Specialized.OrderedDictionary

        Public Sub Add(name As String, value As Object)
            Values(name) = value
        End Sub
    End Class

    Public Class ExportConfiguration
        Public Sub Clear()
        End Sub
    End Class

    Public Class LlCore
        Friend PreviewFile As String = ""

        ''' <summary>
        ''' Only the preview-file option is kept here, and any other option string is dropped; the
        ''' engine's LlSetOptionString applies every option it is given.
        ''' </summary>
        Public Sub LlSetOptionString(optionString As LlOptionString, value As String)
            If optionString = LlOptionString.PreviewFile Then PreviewFile = value
        End Sub
    End Class

    Public Class ListLabel
        Inherits Component

        Public Event AutoDefineNewPage(sender As Object, e As AutoDefineNewPageEventArgs)

        Public ReadOnly Property Variables As New VariableCollection
        Public ReadOnly Property ExportOptions As New ExportConfiguration
        Public ReadOnly Property Core As New LlCore
        Public Property DataSource As Object
        Public Property AddVarsToFields As Boolean
        Public Property Language As LlLanguage
        Public Property AutoDestination As LlPrintMode
        Public Property AutoPrinterSettingsStream As Stream
        Public Property AutoProjectStream As Stream
        Public Property AutoShowSelectFile As Boolean
        Public Property DrilldownAvailable As Boolean
        Public Property EMFResolution As Integer
        Public Property FileRepository As Object
        Public Property LicensingInfo As String
        Public Property LockNextChar As Char
        Public Property MaxRTFVersion As Integer
        Public Property NewDataBindingMode As Boolean
        Public Property PhantomSpace As Char
        Public Property PreviewControl As ListLabelPreviewControl
        Public Property Unit As LlUnits
        Public Property UseHardwareCopiesForLabels As Boolean
        Public Property UseTableSchemaForDesignMode As Boolean

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        ''' <summary>
        ''' In this stub the project kind, layout file, file-select flag and print mode are all
        ''' ignored; the real Print loads the given layout and prints it to the chosen destination.
        ''' </summary>
        Public Sub Print(project As LlProject, projectFile As String, showFileSelect As Boolean, printMode As LlPrintMode)
            RaiseEvent AutoDefineNewPage(Me, New AutoDefineNewPageEventArgs)
            Dim text As New Text.StringBuilder
            For Each entry As DictionaryEntry In Variables.Values
                text.AppendLine(entry.Key & " = " & Convert.ToString(entry.Value))
            Next
            Dim tables As New List(Of DataTable)
            If TypeOf DataSource Is DataSet Then tables.AddRange(CType(DataSource, DataSet).Tables.Cast(Of DataTable))
            If TypeOf DataSource Is DataTable Then tables.Add(CType(DataSource, DataTable))
            For Each table As DataTable In tables
                text.AppendLine().AppendLine(table.TableName)
                For Each row As DataRow In table.Rows
                    text.AppendLine(String.Join(vbTab, row.ItemArray.Select(Function(v) Convert.ToString(v))))
                Next
            Next
            Directory.CreateDirectory(Path.GetDirectoryName(Core.PreviewFile))
            File.WriteAllText(Core.PreviewFile, text.ToString)
        End Sub

        Public Sub Design(project As LlProject, projectFile As String)
            MessageBox.Show("The List & Label designer is not available here." & vbCrLf & "Layout: " & projectFile, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub
    End Class

    Public Class ToolbarButtonStates
        Public Property [Exit] As LlButtonState
        Public Property GotoFirst As LlButtonState
        Public Property GotoLast As LlButtonState
        Public Property GotoNext As LlButtonState
        Public Property GotoPrev As LlButtonState
        Public Property MouseModeMove As LlButtonState
        Public Property MouseModeZoom As LlButtonState
        Public Property NextFile As LlButtonState
        Public Property PageRange As LlButtonState
        Public Property PreviousFile As LlButtonState
        Public Property PrintAllPages As LlButtonState
        Public Property PrintCurrentPage As LlButtonState
        Public Property PrintToFax As LlButtonState
        Public Property SaveAs As LlButtonState
        Public Property SearchNext As LlButtonState
        Public Property SearchOptions As LlButtonState
        Public Property SearchStart As LlButtonState
        Public Property SearchText As LlButtonState
        Public Property SendTo As LlButtonState
        Public Property SlideshowMode As LlButtonState
        Public Property ZoomCombo As LlButtonState
        Public Property ZoomReset As LlButtonState
        Public Property ZoomRevert As LlButtonState
        Public Property ZoomTimes2 As LlButtonState
    End Class

    ''' <summary>
    ''' Shows the text of the preview file set in FileName; "" empties it.
    ''' </summary>
    Public Class ListLabelPreviewControl
        Inherits TextBox

        Private _fileName As String = ""

        Public ReadOnly Property ToolbarButtons As New ToolbarButtonStates
        Public Property AllowRbuttonUsage As Boolean
        Public Property CurrentPage As Integer
        Public Property ForceReadOnly As Boolean
        Public Property SlideshowMode As Boolean

        Public Sub New(container As IContainer)
            Multiline = True
            [ReadOnly] = True
            ScrollBars = ScrollBars.Both
            WordWrap = False
            container.Add(Me)
        End Sub

        Public Property FileName As String
            Get
                Return _fileName
            End Get
            Set(value As String)
                _fileName = value
                Text = If(value = "", "", File.ReadAllText(value))
            End Set
        End Property
    End Class

End Namespace
