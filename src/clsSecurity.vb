''' <summary>
''' Checks a username and password by querying the Users set for a row that matches both. On a
''' match, it copies the display name and the active and admin flags into the caller's
''' UserInformation.
''' </summary>
Public Class clsSecurity

    Public Function AuthenticateUser(ByVal Username As String, ByVal Password As String, ByRef UserInfo As UserInformation, ByRef ErrorDesc As String) As Boolean
        Dim bResult As Boolean = False
        Try
            Using dbContext As New NorleTixsEntities
                Dim userRecord As User = (From o In dbContext.Users
                Where o.Username = Username _
                And o.Password = Password).FirstOrDefault

                If Not userRecord Is Nothing Then
                    ' User is authenticated
                    bResult = True
                    ' UserInfo must already be an object; if it is Nothing, this assignment throws
                    ' and the catch below handles it.
                    UserInfo.DisplayName = userRecord.DisplayName
                    UserInfo.IsActive = userRecord.IsActive
                    UserInfo.IsAdmin = userRecord.IsAdmin
                Else
                    ' Error getting user info
                    ErrorDesc = "User information not found."
                    bResult = False
                End If

                Return bResult
            End Using
        Catch ex As Exception
            ' After the catch the function ends without a Return, so it gives Boolean's default,
            ' False.
            ErrorDesc = ex.Message
        End Try
    End Function

End Class
