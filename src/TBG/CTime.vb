' Busy-waits, keeping the CPU busy, until at least the given seconds pass; zero or less returns
' after one check.
Namespace TBG
Public Class CTime
    Public Sub wait(ByVal seconds As Integer)

        Dim currentDate As DateTime = DateTime.Now

        Dim waitTime As TimeSpan

        Do

            waitTime = DateTime.Now.Subtract(currentDate)

        Loop Until waitTime.TotalSeconds >= seconds

    End Sub


End Class
End Namespace
