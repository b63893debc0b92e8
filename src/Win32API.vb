Imports System.Security.Principal

''' <summary>
''' Windows の shell32.dll にある IsUserAnAdmin と同じ問いに答える。現在のユーザーが
''' Administrator ロールを持つときだけ True を返す。
''' </summary>
Public Class Win32API

    Public Shared Function IsUserAnAdmin() As Boolean
        Dim principal As New WindowsPrincipal(WindowsIdentity.GetCurrent())
        Return principal.IsInRole(WindowsBuiltInRole.Administrator)
    End Function

End Class
