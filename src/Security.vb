''' <summary>
''' Implements ISecurity.AuthenticateUser by handing each login check to a new clsSecurity; an
''' exception becomes ErrorDesc text and a False result.
''' </summary>
Public Class Security
    Implements ISecurity

    Public Function AuthenticateUser(ByVal UserName As String, ByVal UserPassword As String, ByRef UserInformation As UserInformation, ByRef ErrorDesc As String) As Boolean Implements ISecurity.AuthenticateUser
        Dim cSec As New clsSecurity
        Dim bResult As Boolean = False

        Try
            ' UserInformation is passed by reference so clsSecurity can fill it in.
            bResult = cSec.AuthenticateUser(UserName, UserPassword, UserInformation, ErrorDesc)
        Catch ex As Exception
            ErrorDesc = ex.Message
        Finally
            cSec = Nothing
        End Try

        Return bResult

    End Function

End Class
