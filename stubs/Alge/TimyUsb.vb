' Stand-in for ALGE's Timy USB library: the device and its library cannot be had here. It stands in
' for the device by reading the lines appended to the text file named by the environment variable
' TIMY_USB (nothing happens when it is unset); from Start on, each new line arrives once as
' LineReceived, on the owner form's thread.
Imports System.IO

Namespace Global.Alge

    Public Class DataReceivedEventArgs
        Inherits EventArgs

        Public ReadOnly Property Data As String

        Public Sub New(data As String)
            Me.Data = data
        End Sub
    End Class

    Public Class TimyUsb
        Public Event LineReceived(sender As Object, e As DataReceivedEventArgs)

        Private ReadOnly _owner As Control
        Private _path As String
        Private _position As Long
        Private _timer As Threading.Timer

        Public Sub New()
        End Sub

        Public Sub New(owner As Control)
            _owner = owner
        End Sub

        Public Sub Start()
            _path = Environment.GetEnvironmentVariable("TIMY_USB")
            If String.IsNullOrEmpty(_path) Then Exit Sub
            _position = If(File.Exists(_path), New FileInfo(_path).Length, 0)
            _timer = New Threading.Timer(AddressOf Poll, Nothing, 100, 100)
        End Sub

        Public Sub [Stop]()
            If _timer IsNot Nothing Then _timer.Dispose()
            _timer = Nothing
        End Sub

        Private Sub Poll(state As Object)
            If Not File.Exists(_path) Then Exit Sub
            Dim received As String
            Using fs As New FileStream(_path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                If fs.Length <= _position Then Exit Sub
                fs.Position = _position
                Dim buffer(CInt(fs.Length - _position) - 1) As Byte
                fs.Read(buffer, 0, buffer.Length)
                received = Text.Encoding.ASCII.GetString(buffer)
            End Using
            ' Only whole lines are handed on; a line still being written waits for its end.
            Dim lastEnd As Integer = received.LastIndexOf(vbLf)
            If lastEnd < 0 Then Exit Sub
            _position += lastEnd + 1
            For Each line As String In received.Substring(0, lastEnd).Split(CChar(vbLf))
                Dim data As String = line.TrimEnd(CChar(vbCr))
                If _owner Is Nothing Then
                    RaiseEvent LineReceived(Me, New DataReceivedEventArgs(data))
                Else
                    _owner.BeginInvoke(New Action(Sub() RaiseEvent LineReceived(Me, New DataReceivedEventArgs(data))))
                End If
            Next
        End Sub
    End Class

End Namespace
