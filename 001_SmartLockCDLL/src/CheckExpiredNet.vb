Imports System.IO
Imports System.Net

Partial Module CheckExpired
    '功能：检查图纸是否过期
    '参数：ExpireDate 图纸的过期日期
    '参数：DateByRemote 是否同时以网络时间为准
    '返回：本机时钟、系统日志和网络时间中最晚的日期晚于过期日期时返回True
    Public Function Do_CheckExpired(ByVal ExpireDate As Date, ByVal DateByRemote As Boolean) As Boolean
        ' Starts from the local clock and only ever raises it to a later time found; an earlier
        ' event-log or network time never lowers it.
        Dim today As Date = Now
        Dim t As Date = getTimeFromEventLog()
        If t > today Then today = t
        If DateByRemote Then
            t = getTimeFromNet1()
            If t > today Then today = t
        End If
        ' Only the date parts are compared, so a drawing expiring on day D still opens all of day
        ' D and is refused from D+1.
        Return today.Date > ExpireDate.Date
    End Function

    '功能：以HTTP GET读取网页的文本，使用默认的代理设置
    '返回：出错时返回""
    Public Function GetHtml2(ByVal url As String) As String
        Try
            ' WebRequest.Create takes WebRequest.DefaultWebProxy, which the tests replace to route
            ' this request to a local server.
            Dim req As WebRequest = WebRequest.Create(url)
            Dim res As WebResponse = req.GetResponse()
            Dim sr As New StreamReader(res.GetResponseStream())
            GetHtml2 = sr.ReadToEnd()
            sr.Close()
            res.Close()
        Catch e As Exception
            ' Any failure, such as a refused connection or a non-success HTTP status, gives an
            ' empty string instead of an exception.
            GetHtml2 = ""
        End Try
    End Function
End Module
