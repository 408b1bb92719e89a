Imports System.Data.OleDb
Imports System.IO
Partial Public Class frmTiming
    Inherits System.Windows.Forms.Form

    '------------------------------------------------------------------------ 

    ''' <summary>
    ''' Reads at most ReadBufferSize1 bytes per call, so a line may arrive split over several
    ''' callbacks.
    ''' </summary>
    Private Sub BeginReadFromStream1()

        'Starts endless loop to continuously look for incoming data
        spPort1.BaseStream.BeginRead(ReadBuffer1, 0, ReadBufferSize1, _
                        New AsyncCallback(AddressOf ReadCallback1), Nothing)

    End Sub
    Private Sub BeginReadFromStream2()

        'Starts endless loop to continuously look for incoming data
        spPort2.BaseStream.BeginRead(ReadBuffer2, 0, ReadBufferSize2, _
                         New AsyncCallback(AddressOf ReadCallback2), Nothing)
    End Sub
    '------------------------------------------------------------------------ 
    Private Sub ReadCallback1(Result As IAsyncResult)

        'Determines how many bytes were read from the stream.
        Dim iCount = 0
        Try
            ' An IOException or InvalidOperationException here means the port was closed, so the
            ' read loop ends without rearming. After any other error iCount stays 0, an empty
            ' array goes on and reading restarts.
            iCount = spPort1.BaseStream.EndRead(Result)
        Catch exTO As TimeoutException
            ' Mono's serial stream throws when nothing came within ReadTimeout, where .NET
            ' ends the read with 0 bytes.
        Catch ex As IO.IOException
            Exit Sub
        Catch IOex As InvalidOperationException
            'Stream is not open
            Exit Sub
        Catch exT As Exception
            'Unknown error
            MessageBox.Show(exT.Message)
        End Try

        ' reads all data from stream where "bytes_read" is the number of bytes read
        Dim Bytes(iCount - 1) As Byte
        ' Copy out the bytes read because ReadBuffer1 is handed straight back to the next
        ' BeginRead and may be overwritten before the UI thread handles them.
        Array.Copy(ReadBuffer1, Bytes, iCount)

        'Invokes delegate method that updates UI
        Me.BeginInvoke(New NoArgCallback(Sub() BytesReceived1(Bytes)))

        'Starts next read
        BeginReadFromStream1()
    End Sub
    '---------------------------------------------------- 
    Private Sub ReadCallback2(ByVal Result As System.IAsyncResult)

        'Determines how many bytes were read from the stream.
        Dim iCount = 0
        Try
            ' Same as port 1: a closed port ends the loop, and any other error passes an empty
            ' array and rearms the read.
            iCount = spPort2.BaseStream.EndRead(Result)
        Catch exTO As TimeoutException
        Catch ex As IO.IOException
            Exit Sub
        Catch IOex As InvalidOperationException
            'Stream is not open
            Exit Sub
        Catch exT As Exception
            'Unknown error
            MessageBox.Show(exT.Message)
        End Try

        ' reads all data from stream where "bytes_read" is the number of bytes read
        Dim Bytes(iCount - 1) As Byte
        ' Copy for the same reason as port 1, since ReadBuffer2 is reused by the next read.
        Array.Copy(ReadBuffer2, Bytes, iCount)

        'Invokes delegate method that updates UI
        Me.BeginInvoke(New NoArgCallback(Sub() BytesReceived2(Bytes)))

        'Starts next read
        BeginReadFromStream2()

    End Sub
    ''' <summary>
    ''' Runs on the UI thread through BeginInvoke. Every CR-terminated line is handled, in order:
    ''' with "A\rB\r" buffered, "A\r" goes out with its CR, then "B\r". Bytes outside ASCII become
    ''' "?".
    ''' </summary>
    Private Sub BytesReceived1(ByVal Bytes() As Byte)


        'Get # for start of more data
        Dim iStart As Integer = 0

        'Add new data to the input buffer
        sReadBuffer1 &= System.Text.Encoding.ASCII.GetString(Bytes)

        'Looks for chr(13) in sReadBuffer1, then stores 
        ' select case  (Com Setting)
        '       SendMessage ->  process the
        '                              message-> clear buffer
        '        store in sReadBuffer -> test for start of another message->
        'end select

        iStart = InStr(sReadBuffer1, vbCr)

        'Look for more message data
        While iStart > 0

            'Place completed message in temp 
            Dim sTemp = Strings.Left(sReadBuffer1, iStart)

            ' A device name that matches no case drops the line, but it is still cut from the
            ' buffer.
            Select Case My.Settings.strDeviceTiming1
                Case "ALGE TDC 800x"
                    If Me.InvokeRequired Then
                        Me.Invoke(New MethodInvoker(
                                Sub()
                                    ProcessPort(sTemp, "1")
                                End Sub))
                    Else
                        ProcessPort(sTemp, "1")
                    End If
                Case "Microgate REI2"
                    If Me.InvokeRequired Then
                        Me.Invoke(New MethodInvoker(
                                Sub()
                                    ProcessPortMicrogate(sTemp, "1")
                                End Sub))
                    Else
                        ProcessPortMicrogate(sTemp, "1")
                    End If
                Case "Microgate REIPRO"
                    If Me.InvokeRequired Then
                        Me.Invoke(New MethodInvoker(
                                Sub()
                                    ProcessPortMicrogate(sTemp, "1")
                                End Sub))
                    Else
                        ProcessPortMicrogate(sTemp, "1")
                    End If
            End Select

            'Save extra data
            sReadBuffer1 = Strings.Right(sReadBuffer1, Len(sReadBuffer1) - iStart)
            iStart = InStr(sReadBuffer1, vbCr)
        End While

    End Sub

    ''' <summary>
    ''' Same framing as port 1, routed by strDeviceTiming2 and tagged "2".
    ''' </summary>
    Private Sub BytesReceived2(ByVal Bytes() As Byte)


        'Get # for start of more data
        Dim iStart As Integer = 0
        Dim sTemp As String

        'Add new data to the input buffer
        sReadBuffer2 &= System.Text.Encoding.ASCII.GetString(Bytes)

        'Looks for chr(13) in sReadBuffer2, then stores 
        ' select case  (Com Setting)
        '       SendMessage ->  process the
        '                              message-> clear buffer
        '        store in sReadBuffer -> test for start of another message->
        'end select

        iStart = InStr(sReadBuffer2, vbCr)

        'Look for more message data
        While iStart > 0

            'Place completed message in temp 
            sTemp = Strings.Left(sReadBuffer2, iStart)
            ' Unmatched device names drop the line here too.
            Select Case My.Settings.strDeviceTiming2
                Case "ALGE TDC 800x"
                    If Me.InvokeRequired Then
                        Me.Invoke(New MethodInvoker(
                            Sub()
                                    ProcessPort(sTemp, "2")
                                End Sub))
                    Else
                        ProcessPort(sTemp, "2")
                    End If
                Case "Microgate REI2"
                    If Me.InvokeRequired Then
                        Me.Invoke(New MethodInvoker(
                            Sub()
                                    ProcessPortMicrogate(sTemp, "2")
                                End Sub))
                    Else
                        ProcessPortMicrogate(sTemp, "2")
                    End If
                Case "Microgate REIPRO"
                    If Me.InvokeRequired Then
                        Me.Invoke(New MethodInvoker(
                            Sub()
                                    ProcessPortMicrogate(sTemp, "2")
                                End Sub))
                    Else
                        ProcessPortMicrogate(sTemp, "2")
                    End If
            End Select

            'Save extra data
            sReadBuffer2 = Strings.Right(sReadBuffer2, Len(sReadBuffer2) - iStart)
            iStart = InStr(sReadBuffer2, vbCr)
        End While

    End Sub
    Public Function getComp() As DataSet
        Dim sSQL As String
        Dim strOLEDB As String

        'Set communication type from setup values
        strOLEDB = My.Settings.connStr
        connRAC = New OleDbConnection(strOLEDB)

        'Set Select for IndSchool
        sSQL = "SELECT CompID, numBIB, [txtLstName] & ' ' & [txtFstName] AS Name, " &
            "txtSex, txtNat, txtCla, txtCat, " &
            "numFact, numR" & iRuns & "N, txtR" & iRuns & "SToD, " &
            "numR" & iRuns & "SToD, txtR" & iRuns & "I1ToD, numR" & iRuns & "I1T, txtR" & iRuns & "I1T, txtR" & iRuns & "I1D, numR" & iRuns & "I1R, txtR" & iRuns & "I2ToD, " &
            "numR" & iRuns & "I2T, txtR" & iRuns & "I2T, txtR" & iRuns & "I2D, numR" & iRuns & "I2R, txtR" & iRuns & "I3ToD, numR" & iRuns & "I3T, txtR" & iRuns & "I3T, txtR" & iRuns & "I3D, numR" & iRuns & "I3R, txtR" & iRuns & "FToD, " &
            "numR" & iRuns & "FTr, numR" & iRuns & "FT AS numRFT, txtR" & iRuns & "FT, txtR" & iRuns & "D, numR" & iRuns & "R, numR1Sort, numR2Sort, numR3Sort, " &
            "numT1T, txtT1T, txtT1D, numT1R, numT2T, txtT2T, txtT2D, numT2R, numT3T, txtT3T, txtT3D, numT3R, txtStatusT, txtStatusR, txtStatus1, txtStatus2, txtStatus3, numR1FT, numR2FT, numR3FT, numPtsRace " &
            "FROM tabCom"

        _dataAdapter = New OleDbDataAdapter(sSQL, connRAC)
        ' AddWithKey loads the primary key of tabCom. The command builder needs it to build update
        ' and delete commands, and a second Fill merges rows by key instead of adding duplicates.
        _dataAdapter.MissingSchemaAction = MissingSchemaAction.AddWithKey

        connRAC.Open()

        ' _dataSet must already exist. Fill adds into it and does not replace it.
        _dataAdapter.Fill(_dataSet, "tabCom")

        connRAC.Close()

        ' The builder works only because the SELECT reads the single table tabCom.
        _commandBuilder = New OleDbCommandBuilder(_dataAdapter)
        _dataAdapter.MissingSchemaAction = MissingSchemaAction.AddWithKey
        _dataAdapter.UpdateCommand = _commandBuilder.GetUpdateCommand()
        _dataAdapter.InsertCommand = _commandBuilder.GetInsertCommand()
        _dataAdapter.DeleteCommand = _commandBuilder.GetDeleteCommand()
        Return _dataSet
    End Function

    ''' <summary>
    ''' Needs getComp to have run first, since it sets connRAC and the adapter commands. ds must
    ''' hold a "tabCom" table. Only changed rows are written back.
    ''' </summary>
    Public Sub setComp(ByRef ds As DataSet)
        'Updates database with ds

        'Save Data
        Try
            connRAC.Open()
            _dataAdapter.Update(ds, "tabCom")
            connRAC.Close()
        Catch ex As Exception
            ' Errors are shown and not rethrown, so the caller cannot tell that the save failed.
            connRAC.Close()
            MessageBox.Show("setComp:" + vbCrLf + ex.Message)
            Exit Sub
        End Try
    End Sub
    Private Sub frmTiming_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FormInitialize()
    End Sub
End Class
