Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

'替身：Windows脚本的正则表达式对象 VBScript.RegExp（本机没有COM）。
'只有 getTimeFromNet1 用到的成员，匹配交给 System.Text.RegularExpressions。
<ProgId("VBScript.RegExp")> _
Public Class VBScriptRegExp
    Public IgnoreCase As Boolean
    Public Pattern As String

    '返回：匹配的集合，有 Count 和 Item(i)
    Public Function Execute(ByVal sourceString As String) As Object
        Dim options As RegexOptions = RegexOptions.None
        If IgnoreCase Then options = RegexOptions.IgnoreCase
        Dim matches As New List(Of VBScriptMatch)
        ' Collects every match, unlike VBScript.RegExp, which returns only the first unless Global
        ' is True.
        For Each m As Match In Regex.Matches(sourceString, Pattern, options)
            matches.Add(New VBScriptMatch(m))
        Next
        Return matches
    End Function
End Class

Public Class VBScriptMatch
    Private m As Match

    Public Sub New(ByVal m As Match)
        Me.m = m
    End Sub

    '返回：第 i 个子匹配（从0开始）
    Public Function SubMatches(ByVal i As Integer) As String
        Return m.Groups(i + 1).Value
    End Function
End Class
