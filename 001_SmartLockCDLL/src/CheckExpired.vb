Partial Module CheckExpired
    ''' <summary>
    ''' Returns 1/1/2000 when GetHtml2 yields an empty string; when the regex finds no match, the
    ''' function returns without assigning a value, so the result is the default Date, 1/1/0001.
    ''' </summary>
    Private Function getTimeFromNet1() As DateTime
        Dim datestring As String = GetHtml2("http://www.time.ac.cn/timeflash.asp?user=flash")


        If datestring = "" Then
            getTimeFromNet1 = #1/1/2000#
            Exit Function
        End If


        Dim re
        Dim matches
        re = CreateObject("VBSCRIPT.REGEXP")
        re.IgnoreCase = True
        ' The tags must appear in this order and with this spelling, including minite; the lazy
        ' .+? skips whatever lies between day and hour, and submatches 0 to 5 hold the year,
        ' month, day, hour, minute and second.
        re.Pattern = "<year>(\d+)</year><month>(\d+)</month><day>(\d+)</day>.+?<hour>(\d+)</hour><minite>(\d+)</minite><second>(\d+)</second>"
        matches = re.Execute(datestring)
        If matches.Count > 0 Then
            Dim y As Integer = matches.Item(0).SubMatches(0)
            Dim m As Integer = matches.Item(0).SubMatches(1)
            Dim d As Integer = matches.Item(0).SubMatches(2)

            Dim h As Integer = matches.Item(0).SubMatches(3)

            Dim nn As Integer = matches.Item(0).SubMatches(4)
            Dim sec As Integer = matches.Item(0).SubMatches(5)
            getTimeFromNet1 = New Date(y, m, d, h, nn, sec)

        End If

    End Function

    ''' <summary>
    ''' Returns the latest TimeWritten in the System log, but never a time earlier than 1/1/2000,
    ''' which is also the result for an empty log.
    ''' </summary>
    Private Function getTimeFromEventLog() As DateTime

        ' Open the System event log.

        Dim myLog As New EventLog("System")

        Dim minTime As DateTime = #1/1/2000#
        Dim ret As Object = minTime
        Dim evnt As EventLogEntry


        ' Loop through each entry in the System event log.
        For Each evnt In myLog.Entries

            ' Keep the latest time written.
            If evnt.TimeWritten > ret Then
                ret = evnt.TimeWritten
            End If


        Next
        getTimeFromEventLog = ret


    End Function

End Module
