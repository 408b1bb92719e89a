''' <summary>
''' Time conversions of the timing screen. Times are seconds at the resolution iRes (100: hundredths);
''' texts are "hh:mm:ss.hh", "mm:ss.hh" or "ss.hh". Like ski timing, every step cuts, none rounds.
''' </summary>
Public Class clsConvertTime

    ''' <summary>
    ''' A time text to seconds: "10:00:01.23" gives 36001.23, "00:01:02.34" gives 62.34. An empty
    ''' text, or one that holds no time, gives 0.
    ''' </summary>
    Public Shared Function TTN(ByVal sTime As String, ByVal iRes As Integer) As Double
        Dim dTime As Double = 0
        Dim dPart As Double
        If String.IsNullOrWhiteSpace(sTime) Then Return 0
        For Each sPart As String In sTime.Trim.Split(":"c)
            If Not Double.TryParse(sPart, Globalization.NumberStyles.AllowDecimalPoint, Globalization.CultureInfo.InvariantCulture, dPart) Then Return 0
            dTime = dTime * 60 + dPart
        Next
        Return Math.Floor(dTime * iRes + 0.000001) / iRes
    End Function

    ''' <summary>
    ''' A time as typed into the timing grids ("62.34", "1:02.34", "1.02.34", "1:02,34") in the
    ''' form TTN reads; "" stays "".
    ''' </summary>
    Public Shared Function NTS(ByVal sTime As String, ByVal iRes As Integer) As String
        If String.IsNullOrWhiteSpace(sTime) Then Return ""
        sTime = sTime.Trim.Replace(","c, "."c)
        ' Every dot but the last separates hours, minutes and seconds.
        Dim iLast As Integer = sTime.LastIndexOf("."c)
        If iLast >= 0 Then sTime = sTime.Substring(0, iLast).Replace("."c, ":"c) & sTime.Substring(iLast)
        Return TTS(TTN(sTime, iRes), iRes, False)
    End Function

    ''' <summary>
    ''' Seconds to the text the grids and the scoreboard show: 0 gives "00.00", 1.2 gives "01.20",
    ''' 62.5 gives "1:02.50", with hours from 3600 s on. The flag has no use.
    ''' </summary>
    Public Shared Function TTS(ByVal dTime As Double, ByVal iRes As Integer, ByVal b As Boolean) As String
        Dim iDec As Integer = CInt(Math.Log10(iRes))
        Dim lTicks As Long = CLng(Math.Floor(Math.Abs(dTime) * iRes + 0.000001))
        Dim lSec As Long = lTicks \ iRes
        Dim sTime As String = (lSec Mod 60).ToString("00") & If(iDec > 0, "." & (lTicks Mod iRes).ToString(New String("0"c, iDec)), "")
        If lSec >= 3600 Then
            sTime = (lSec \ 3600) & ":" & ((lSec \ 60) Mod 60).ToString("00") & ":" & sTime
        ElseIf lSec >= 60 Then
            sTime = (lSec \ 60) & ":" & sTime
        End If
        Return If(dTime < 0, "-", "") & sTime
    End Function

    ''' <summary>
    ''' The factored time dTime × dFactor, cut to iDec decimals: 62.34 × 0.8123 = 50.638782 gives
    ''' 50.63.
    ''' </summary>
    Public Shared Function TmF(ByVal dTime As Double, ByVal dFactor As Double, ByVal iRes As Integer, ByVal iDec As Integer) As Double
        Dim dScale As Double = Math.Pow(10, iDec)
        Return Math.Floor(dTime * dFactor * dScale + 0.000001) / dScale
    End Function

End Class
