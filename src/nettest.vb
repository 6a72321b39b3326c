Imports System.Data.OleDb

Module nettest
    ' Set by SplashScreen1 for the chosen server, and by VIKImain's feedback button.
    Public ConnStr As String
    Public serverid As String

    Public Structure information
        Public mexperience As Integer
    End Structure

    ' True when the chosen server answers on the network.
    Public Function nettests() As Boolean
        Try
            If New System.Net.NetworkInformation.Ping().Send(serverid, 3000).Status = System.Net.NetworkInformation.IPStatus.Success Then Return True
        Catch ex As Exception
        End Try
        MsgBox("服务器" & serverid & "没有响应,请检查网络", , "网络连接错误")
        Return False
    End Function

    ' True when a connection on ConnStr opens; otherwise the OleDb error is shown.
    Public Function ShowOleDbException() As Boolean
        Dim MyConn As New OleDbConnection(ConnStr)
        Try
            MyConn.Open()
            MyConn.Close()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, , "数据库连接错误")
            Return False
        End Try
    End Function
End Module
