' Shared helpers for the main form's status line, for moving a fixed set of system parameters
' between the key/value table tabSysPara and My.Settings, and for searching a grid column for a
' text. LoadSysPara reads every row into a DataSet, looks up each known SysParaID and converts its
' text value into the typed setting of the same name. SaveSysPara runs the same lookups the other
' way, writing each setting into the matching row's value and sending the changed rows back
' through a command builder. Both routines need every listed key present in tabSysPara, because
' each lookup takes the first matching row without checking for an empty result.
Option Explicit On
Imports System.Data.OleDb
Imports System.Data.sqlClient
Public Class clsGeneral

    ''' <summary>
    ''' Writes through the default instance of frmMain, so the text shows only on that instance's
    ''' label and replaces whatever was there before.
    ''' </summary>
    Public Shared Sub MainStatusInfo(ByVal Text As String)
        ' -----------------------------------------------------------------------
        ' Setzen einer allgemeinen Statusinfo auf der ersten Form
        ' Nur für Infos, die nicht von Bedeutung sind
        ' -----------------------------------------------------------------------
        ' Text                              Statusinfo
        ' -----------------------------------------------------------------------
        frmMain.lblStatusInfo.Text = Text
    End Sub
    ''' <summary>
    ''' Copies tabSysPara into My.Settings. Each Select returns the rows whose SysParaID equals the
    ''' literal key, and column 1 of the first match (txtSysParaValue) is converted with CBool,
    ''' CDbl, CInt or CStr to fit the setting's type. A missing key leaves dr empty, so dr(0) throws
    ''' IndexOutOfRangeException. A DBNull or unconvertible value throws InvalidCastException. There
    ''' is no Try, so either error reaches the caller, and any settings assigned before that point
    ''' keep their new values.
    ''' </summary>
    Public Shared Sub LoadSysPara()
        Dim conn As OleDbConnection
        Dim cmd As OleDbCommand
        Dim da As OleDbDataAdapter
        Dim cb As OleDbCommandBuilder
        Dim ds As DataSet
        Dim dt As DataTable
        Dim dr() As DataRow
        ' Fill opens the connection for the read if it is closed and leaves it as it found it, so
        ' the Close at the end works either way.
        conn = Database.getConn()
        cmd = New OleDbCommand("SELECT SysParaID, txtSysParaValue FROM tabSysPara", conn)
        da = New OleDbDataAdapter(cmd)
        ds = New DataSet
        da.Fill(ds, "tabSysPara")
        dt = ds.Tables("tabSysPara")

        ' CurrentRows skips deleted rows. If a key occurs more than once, only the first returned
        ' row is used and the rest are ignored.
        dr = dt.Select("SysParaID = 'blnGuide'", Nothing, DataViewRowState.CurrentRows)
        ' CBool on text accepts "True"/"False" in any case and also numeric text, where "0" gives
        ' False and any other number gives True.
        My.Settings.blnGuide = CBool(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'blnPenCalcM'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.blnPenCalcM = CBool(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'blnPenCalcW'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.blnPenCalcW = CBool(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'blnPreRun2'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.blnPreRun2 = CBool(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'blnPreRun3'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.blnPreRun3 = CBool(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'blnRaceSaved'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.blnRaceSaved = CBool(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'blnRun2'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.blnRun2 = CBool(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'blnRun3'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.blnRun3 = CBool(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'blnZebraDesign'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.blnZebraDesign = CBool(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'dblAdder'", Nothing, DataViewRowState.CurrentRows)
        ' CDbl on a string parses with the current culture, so the stored text must use that
        ' culture's decimal separator. Under a German culture, "2,5" becomes 2.5.
        My.Settings.dblAdder = CDbl(dr(0).Item(1))
        ' The key is written with a lower-case b. DataTable.Select compares case-insensitively
        ' unless the table's CaseSensitive is set, so by default it still finds the row stored as
        ' dblBest5FinM.
        dr = dt.Select("SysParaID = 'dblbest5FinM'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.dblBest5FinM = CDbl(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'dblBest5FinW'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.dblBest5FinW = CDbl(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'dblBest5StartM'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.dblBest5StartM = CDbl(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'dblBest5StartW'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.dblBest5StartW = CDbl(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'dblFValue'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.dblFValue = CDbl(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'dblPenCalculationM'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.dblPenCalculationM = CDbl(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'dblPenCalculationW'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.dblPenCalculationW = CDbl(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'dblPenApplM'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.dblPenApplM = CDbl(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'dblPenApplW'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.dblPenApplW = CDbl(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'dblPenCalculatedM'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.dblPenCalculatedM = CDbl(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'dblPenCalculatedW'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.dblPenCalculatedW = CDbl(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'dblPenMax'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.dblPenMax = CDbl(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'dblPenMin'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.dblPenMin = CDbl(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'dblPtsMax'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.dblPtsMax = CDbl(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'dblPtsRaceM'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.dblPtsRaceM = CDbl(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'dblPtsRaceW'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.dblPtsRaceW = CDbl(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'dblZValue'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.dblZValue = CDbl(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'intBottomBorder'", Nothing, DataViewRowState.CurrentRows)
        ' CInt rounds fractional text to the nearest integer, with halves going to even, and
        ' throws OverflowException outside the Int32 range.
        My.Settings.intBottomBorder = CInt(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'intBottomLogoHeight'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.intBottomLogoHeight = CInt(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'intIntermediate'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.intIntermediate = CInt(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'intLeftLogoWidth'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.intLeftLogoWidth = CInt(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'intRaceLevel'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.intRaceLevel = CInt(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'intRightLeftLogoHeight'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.intRightLeftLogoHeight = CInt(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'intRightLogoWidth'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.intRightLogoWidth = CInt(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'intRun'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.intRun = CInt(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'intTopBorder'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.intTopBorder = CInt(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'intTopLogoHeight'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.intTopLogoHeight = CInt(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'strBottomLogo'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.strBottomLogo = CStr(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'strDataPath'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.strDataPath = CStr(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'strDisc'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.strDisc = CStr(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'strFileName'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.strFileName = CStr(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'strGender'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.strGender = CStr(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'strImpPath'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.strImpPath = CStr(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'strImpXmlFile'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.strImpXmlFile = CStr(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'strLeftLogo'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.strLeftLogo = CStr(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'strPlace'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.strPlace = CStr(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'strRightLogo'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.strRightLogo = CStr(dr(0).Item(1))
        dr = dt.Select("SysParaID = 'strTopLogo'", Nothing, DataViewRowState.CurrentRows)
        My.Settings.strTopLogo = CStr(dr(0).Item(1))

        ' The command builder derives the UPDATE from the adapter's SELECT, which requires
        ' SysParaID to be a primary key or unique column of tabSysPara. Update then sends
        ' statements only for rows whose state is Modified.
        cb = New OleDbCommandBuilder(da)
        da.UpdateCommand = cb.GetUpdateCommand()
        da.Update(ds, "tabSysPara")
        ds.AcceptChanges()

        conn.Close()
    End Sub
    ''' <summary>
    ''' Reverse of LoadSysPara: each setting is written into the value column of its key row, and
    ''' the whole set is sent back in one Update call. This routine builds its own connection from
    ''' My.Settings.connStr instead of using Database.getConn, so both must point at the same
    ''' database for a load after a save to return what was saved.
    ''' </summary>
    Public Shared Sub SaveSysPara()
        Dim connStr, selStr As String
        Dim conn As OleDbConnection
        Dim cmd As OleDbCommand
        Dim da As OleDbDataAdapter
        Dim cb As OleDbCommandBuilder
        Dim ds As DataSet
        Dim dt As DataTable
        Dim dr() As DataRow
        connStr = My.Settings.connStr
        ' The connection is never opened here. Fill and Update each open it on demand and close it
        ' again, so the Close at the end finds it already closed.
        conn = New OleDbConnection(connStr)


        selStr = "SELECT SysParaID, txtSysParaValue FROM tabSysPara"
        cmd = New OleDbCommand(selStr, conn)
        da = New OleDbDataAdapter(cmd)
        ds = New DataSet()
        da.Fill(ds, "tabSysPara")
        dt = ds.Tables("tabSysPara")

        'den aktuellen Datansatz bestimmen

        dr = dt.Select("SysParaID = 'blnGuide'", Nothing, DataViewRowState.CurrentRows)
        ' Assigning a typed setting into the value column converts it to that column's data type.
        ' If a key row is missing, dr(0) throws before Update runs, so none of the values written
        ' so far reach the database.
        dr(0).Item(1) = My.Settings.blnGuide
        dr = dt.Select("SysParaID = 'blnPenCalcM'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.blnPenCalcM
        dr = dt.Select("SysParaID = 'blnPenCalcW'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.blnPenCalcW
        dr = dt.Select("SysParaID = 'blnPreRun2'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.blnPreRun2
        dr = dt.Select("SysParaID = 'blnPreRun3'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.blnPreRun3
        dr = dt.Select("SysParaID = 'blnRaceSaved'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.blnRaceSaved
        dr = dt.Select("SysParaID = 'blnRun2'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.blnRun2
        dr = dt.Select("SysParaID = 'blnRun3'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.blnRun3
        dr = dt.Select("SysParaID = 'blnZebraDesign'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.blnZebraDesign
        dr = dt.Select("SysParaID = 'dblAdder'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.dblAdder
        dr = dt.Select("SysParaID = 'dblBest5FinM'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.dblBest5FinM
        dr = dt.Select("SysParaID = 'dblBest5FinW'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.dblBest5FinW
        dr = dt.Select("SysParaID = 'dblBest5StartM'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.dblBest5StartM
        dr = dt.Select("SysParaID = 'dblBest5StartW'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.dblBest5StartW
        dr = dt.Select("SysParaID = 'dblFValue'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.dblFValue
        ' The keys are visited in a slightly different order than in LoadSysPara. Each assignment
        ' targets its own row, so the order has no effect on the result.
        dr = dt.Select("SysParaID = 'dblPenApplM'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.dblPenApplM
        dr = dt.Select("SysParaID = 'dblPenApplW'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.dblPenApplW
        dr = dt.Select("SysParaID = 'dblPenCalculatedM'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.dblPenCalculatedM
        dr = dt.Select("SysParaID = 'dblPenCalculatedW'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.dblPenCalculatedW
        dr = dt.Select("SysParaID = 'dblPenCalculationM'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.dblPenCalculationM
        dr = dt.Select("SysParaID = 'dblPenCalculationW'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.dblPenCalculationW
        dr = dt.Select("SysParaID = 'dblPenMax'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.dblPenMax
        dr = dt.Select("SysParaID = 'dblPenMin'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.dblPenMin
        dr = dt.Select("SysParaID = 'dblPtsMax'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.dblPtsMax
        dr = dt.Select("SysParaID = 'dblPtsRaceM'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.dblPtsRaceM
        dr = dt.Select("SysParaID = 'dblPtsRaceW'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.dblPtsRaceW
        dr = dt.Select("SysParaID = 'dblZValue'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.dblZValue
        dr = dt.Select("SysParaID = 'intBottomBorder'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.intBottomBorder
        dr = dt.Select("SysParaID = 'intBottomLogoHeight'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.intBottomLogoHeight
        dr = dt.Select("SysParaID = 'intIntermediate'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.intIntermediate
        dr = dt.Select("SysParaID = 'intLeftLogoWidth'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.intLeftLogoWidth
        dr = dt.Select("SysParaID = 'intRaceLevel'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.intRaceLevel
        dr = dt.Select("SysParaID = 'intRightLeftLogoHeight'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.intRightLeftLogoHeight
        dr = dt.Select("SysParaID = 'intRightLogoWidth'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.intRightLogoWidth
        dr = dt.Select("SysParaID = 'intRun'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.intRun
        dr = dt.Select("SysParaID = 'intTopBorder'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.intTopBorder
        dr = dt.Select("SysParaID = 'intTopLogoHeight'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.intTopLogoHeight
        dr = dt.Select("SysParaID = 'strBottomLogo'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.strBottomLogo
        dr = dt.Select("SysParaID = 'strDataPath'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.strDataPath
        dr = dt.Select("SysParaID = 'strDisc'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.strDisc
        dr = dt.Select("SysParaID = 'strFileName'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.strFileName
        dr = dt.Select("SysParaID = 'strGender'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.strGender
        dr = dt.Select("SysParaID = 'strImpPath'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.strImpPath
        dr = dt.Select("SysParaID = 'strImpXmlFile'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.strImpXmlFile
        dr = dt.Select("SysParaID = 'strLeftLogo'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.strLeftLogo
        dr = dt.Select("SysParaID = 'strPlace'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.strPlace
        dr = dt.Select("SysParaID = 'strRightLogo'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.strRightLogo
        dr = dt.Select("SysParaID = 'strTopLogo'", Nothing, DataViewRowState.CurrentRows)
        dr(0).Item(1) = My.Settings.strTopLogo

        cb = New OleDbCommandBuilder(da)
        da.UpdateCommand = cb.GetUpdateCommand()
        ' One UPDATE is issued per modified row. If any statement fails, the exception propagates
        ' with no Try, and by default rows already sent stay committed.
        da.Update(ds, "tabSysPara")
        ds.AcceptChanges()

        conn.Close()
    End Sub
    ''' <summary>
    ''' Returns True as soon as a data row's cell in ColumnName equals ValueToSearch after both have
    ''' been trimmed and lower-cased. For example, " ABC " matches a cell holding "abc". Any
    ''' exception inside the search is shown in a message box, and the function then returns False,
    ''' because found is set only just before leaving the loop.
    ''' </summary>
    Public Shared Function SearchGridValue(ByVal dtg As System.Windows.Forms.DataGridView, ByVal ColumnName As String, ByVal ValueToSearch As String) As Boolean
        ' -----------------------------------------------------------------------
        ' Sucht einen Datensatz in einem Datagrid nach einer Zeichenfolge in einer bestimmten Spalte
        ' Ist gefunden wird True zurückgegeben
        ' -----------------------------------------------------------------------
        ' dtg                   Datagridview im dem gesucht wird
        ' ColumnName            Spalte, in der nach dem gesuchten Text geprüft wird
        ' ValueToSearch         Suchtext
        Dim found As Boolean = False
        Dim checkValue As String = "" 'Wert in der Suchspalte
        ' ToLower uses the current culture, so the match ignores case according to that culture's
        ' casing rules.
        Dim searchStr As String = ValueToSearch.Trim.ToLower 'Zeichenfolge
        Dim iSuchIndex As Integer = 0
        Dim iCountIndex As Integer = 0


        Try

            If dtg.Rows.Count - 1 = 0 Then
                iSuchIndex = 0
            Else
                iSuchIndex = dtg.CurrentCellAddress.Y + 1
            End If
            If iSuchIndex > dtg.Rows.Count Then iSuchIndex = dtg.Rows.Count - 1
            ' An empty grid skips the loop, and the function returns False without a message.
            If dtg.Rows.Count > 0 Then
                ' The scan always runs from the first row downward, so the first matching row ends
                ' the search. Duplicate values later in the grid are never reached.
                For Each drow As DataGridViewRow In dtg.Rows 'Schleife über Datagrid
                    ' The placeholder row shown when users may add rows is always last and has no
                    ' data, so reaching it means every real row has been checked.
                    If drow.IsNewRow Then Exit For 'Automatisches Ende bei der letzten (leeren) Zeile
                    ' An unknown ColumnName throws ArgumentException. A cell whose Value is
                    ' Nothing throws NullReferenceException on ToString, while DBNull gives an
                    ' empty string and simply fails to match unless the search text trims to
                    ' empty.
                    checkValue = drow.Cells(ColumnName).Value.ToString.Trim.ToLower 'Bestimmung des Suchwertes in der gewünschten Zeile
                    'in der definierten Spalte
                    If checkValue = searchStr Then 'Wenn Wert gefunden
                        found = True
                        Exit For 'Schleifenverlassen
                    End If
                Next

            End If
        Catch ex As Exception
            ' The caller cannot tell an error from a value that was not found. Both return False,
            ' and only the message box shows the difference.
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Information)
        End Try

        Return found

    End Function


End Class
