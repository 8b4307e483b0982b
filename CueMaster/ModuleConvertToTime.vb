''' <summary>
''' Formats a count of seconds as "mm:ss" and adds a leading zero to each part below 10. For
''' example, 125 gives "02:05", and 6000 gives "100:00".
''' </summary>
Module ModuleConvertToTime
    Public Function ConvertToTime(ByVal Seconds As Integer)
        Dim Mins As Integer
        Dim Secs As Integer
        Dim MinStr As String
        Dim SecStr As String

        Mins = Math.Floor(Seconds / 60)
        Secs = Seconds - (Mins * 60)
        If Mins <= 9 Then
            MinStr = "0" & Mins
        Else : MinStr = Mins
        End If
        If Secs <= 9 Then
            SecStr = "0" & Secs
        Else : SecStr = Secs
        End If
        ConvertToTime = MinStr & ":" & SecStr
    End Function
End Module
