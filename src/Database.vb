Module Database
    Public objConnMAS As OleDb.OleDbConnection = New OleDb.OleDbConnection
    Public objConnRAC As OleDb.OleDbConnection = New OleDb.OleDbConnection

    Public Function getConn() As OleDb.OleDbConnection

        'Returns a connection to the database!

        Dim strConnection As String = My.Settings.connStr
        Dim objConn As OleDb.OleDbConnection = New OleDb.OleDbConnection(strConnection)
        Try
            objConn.Open()
        Catch exConnect As Exception
            ' If Open fails, only this message is shown and the connection is still returned,
            ' closed; callers can only tell by checking State.
            Dim DialogResult As DialogResult = MsgBox("The following error proceed while trying to build the database-connection:" & vbCrLf & vbCrLf & exConnect.Message & vbCrLf & vbCrLf, MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        End Try
        Return objConn

    End Function

    ''' <summary>
    ''' Creates a Reader with records from the database! If "bRead" is true, the **Read()**-command is executed automatically!
    ''' </summary>
    Public Function getRD(ByVal sSQL As String, ByVal cn As OleDb.OleDbConnection, ByVal bRead As Boolean) As OleDb.OleDbDataReader

        'Returns a reader with data!
        Dim cm As OleDb.OleDbCommand = New OleDb.OleDbCommand(sSQL, cn)
        Dim rd As OleDb.OleDbDataReader = cm.ExecuteReader

        If bRead = True Then
            ' Read's result is not checked, so on an empty result the reader is on no row and any
            ' field access throws.
            rd.Read()
        End If

        getRD = rd

    End Function


    ''' <summary>
    ''' Creates a dataadapter for the given table in the given database-connection. A SelectCommand will be added to the adapter.
    ''' </summary>
    Public Function getDA(ByVal strTabName As String, ByVal objConnection As OleDb.OleDbConnection) As OleDb.OleDbDataAdapter

        'returns a dataadapter for a select-all through the table given by "strTabName" through "objConnection"!

        Dim objDA As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
        Dim objCMD As OleDb.OleDbCommand = New OleDb.OleDbCommand

        ' The SelectCommand is set only on an open connection; otherwise the adapter comes back
        ' without one.
        If objConnection.State = ConnectionState.Open Then
            objCMD.Connection = objConnection
            objCMD.CommandText = "Select * FROM " & strTabName
            objDA.SelectCommand = objCMD
        Else
            MsgBox("Connection To the Database was impossible!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Application.ProductName)
            Return objDA
        End If

        Return objDA

    End Function

    Public Function getDA1(ByVal sSQL As String, ByVal objConnection As OleDb.OleDbConnection) As OleDb.OleDbDataAdapter

        'returns a dataadapter for the query given by "sSQL" through "objConnection"!

        Dim objDA As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
        Dim objCMD As OleDb.OleDbCommand = New OleDb.OleDbCommand

        If objConnection.State = ConnectionState.Open Then
            objCMD.Connection = objConnection
            objCMD.CommandText = sSQL
            objDA.SelectCommand = objCMD
        Else
            MsgBox("Connection To the Database was impossible!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Application.ProductName)
            Return objDA
        End If

        Return objDA

    End Function

    ''' <summary>
    ''' Returns a Dataset with one or two tables!
    ''' </summary>
    Public Function getDS(ByVal strTab1 As String, Optional strTab2 As String = "") As DataSet

        'returns a dataset with one or two tables!

        Dim DS As DataSet = New DataSet

        Dim DT1 As DataTable = New DataTable(strTab1)
        DS.Tables.Add(DT1)
        ' VB treats Nothing as "" here, so both Nothing and "" give a dataset with only the first
        ' table.
        If strTab2 > "" Then
            Dim DT2 As DataTable = New DataTable(strTab2)
            DS.Tables.Add(DT2)
        End If

        Return DS

    End Function

    ''' <summary>
    ''' Creates a new Dataset and fills it with the data queried with the parameters!
    ''' </summary>
    Public Function getDS(ByVal strSQL As String, ByVal objConn As OleDb.OleDbConnection) As DataSet

        'Returns a dataset that contains one table that contains the data queried by "strSQL"!

        Dim DS As DataSet = New DataSet

        Dim datTab As DataTable = getDatas(strSQL, objConn)
        DS.Tables.Add(datTab)

        Return DS

    End Function

    Public Function getBS(ByVal objDS As DataSet, ByVal strTab As String) As BindingSource

        Dim objBS As BindingSource = New BindingSource
        objBS.DataSource = objDS
        ' strTab must name a table in objDS for the binding to resolve.
        objBS.DataMember = strTab
        Return objBS

    End Function

    Public Function getDatas(ByVal strSQL As String, ByVal objconn As OleDb.OleDbConnection) As DataTable

        'Returns the data-table with all data!
        Dim objCMD As OleDb.OleDbCommand = New OleDb.OleDbCommand(strSQL, objconn)

        Dim dataAdapter As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
        dataAdapter.SelectCommand = objCMD
        Dim dtTabData As DataTable = New DataTable
        ' Fill opens a closed connection and closes it again afterwards; an open one is left open.
        dataAdapter.Fill(dtTabData)
        getDatas = dtTabData

    End Function


    Public Function DoSQL(ByVal objConn As OleDb.OleDbConnection, ByVal strSQL As String) As String

        'Executes the command strSQL on the given connection objConn!

        Dim objCMD As OleDb.OleDbCommand = New OleDb.OleDbCommand(strSQL, objConn)
        Dim result As String = ""

        Dim lngRecsAffected As Long = -1

        Try
            ' ExecuteNonQuery returns -1 for statements other than UPDATE, INSERT and DELETE, so
            ' those give an empty result.
            lngRecsAffected = objCMD.ExecuteNonQuery
        Catch ex As Exception
            result = ex.Message
        End Try

        ' After an exception the count stays -1, so the error message is kept as the result.
        If lngRecsAffected >= 0 Then
            result = lngRecsAffected & " Dataset(s) saved!"
        End If

        DoSQL = result

    End Function

    Public Function getSysPara(ByVal strSysParaID As String) As String

        ' this function returns the value of System parameter from the table tabSysPara!

        Dim objConnRac As OleDb.OleDbConnection = New OleDb.OleDbConnection
        Dim objCmd As OleDb.OleDbCommand = New OleDb.OleDbCommand

        objConnRac = getConn()

        objCmd = objConnRac.CreateCommand
        ' OleDb binds "?" placeholders by position, so the parameter name is not matched; a
        ' Nothing ID is sent as "".
        objCmd.CommandText = "Select txtSysParaValue FROM tabSysPara WHERE SysParaID = ?"
        objCmd.Parameters.AddWithValue("@SysParaID", If(strSysParaID, ""))
        Dim rd As OleDb.OleDbDataReader = objCmd.ExecuteReader
        ' When no row matches, Read returns False and the value is "".
        If Not rd.Read() OrElse IsDBNull(rd("txtSysParaValue")) Then
            getSysPara = ""
        Else
            getSysPara = CStr(rd("txtSysParaValue"))
        End If
        objConnRac.Close()


    End Function

    Public Function getRaceData(ByVal strValue As String, ByVal strTable As String, ByVal strIDField As String, ByVal strID As String) As String

        ' this function returns any data from the tables in the race-database!

        Dim objConnection As OleDb.OleDbConnection = getConn()
        Dim objCmd As OleDb.OleDbCommand = objConnection.CreateCommand
        objCmd.CommandText = "SELECT " & strValue & " FROM " & strTable & " WHERE " & strIDField & " = ?"
        objCmd.Parameters.AddWithValue("@" & strIDField, If(strID, ""))
        Dim rd As OleDb.OleDbDataReader = objCmd.ExecuteReader
        ' strValue is both the column list and the field read back, so it must be a single column
        ' name; only the ID value goes in as a parameter. No matching row gives "".
        If Not rd.Read() OrElse IsDBNull(rd(strValue)) Then
            getRaceData = ""
        Else
            getRaceData = CStr(rd(strValue))
        End If
        objConnection.Close()

    End Function

    'rundet eine Zahl commercial:
    Public Function fRound(ByVal Number As Single, Optional ByVal AnzStellen As Integer = 0) As Single
        Dim n As Int64

        'Number mit 10^AnzStellen malnehmen...
        For n = 1 To AnzStellen
            Number = Number * 10
        Next n

        'und Runden mit + 0.5
        If Number >= 0 Then
            ' Fix truncates toward zero, so adding 0.5 or subtracting it rounds halves away from
            ' zero: 1.25 with one digit becomes 12.5, then 13, then 1.3; -1.25 becomes -1.3.
            Number = Fix(Number + 0.5)
        Else
            Number = Fix(Number - 0.5)
        End If

        'Number wieder durch 10^AnzStellen teilen

        For n = 1 To AnzStellen
            Number = Number / 10
        Next

        fRound = Number

    End Function

End Module
