''' <summary>
''' Gives the web address of the picture host (employee photos).
''' </summary>
Public Class clsMDBCommon

    Public Function GetMainHostHttp() As String
        Throw New NotImplementedException
    End Function
End Class
