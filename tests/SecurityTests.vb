''' <summary>
''' Sign-in through Security, against a user that each test adds and deletes.
''' </summary>
Public Class SecurityTests
    Implements IDisposable

    ''' <summary>
    ''' A fresh name per instance keeps parallel tests from meeting each other's user row.
    ''' </summary>
    Private ReadOnly UserName As String = "T" & Guid.NewGuid.ToString("N").Substring(0, 10)
    Private Info As New UserInformation
    Private ErrorDesc As String = String.Empty

    Public Sub New()
        Using db As New NorleTixsEntities
            ' Stored with the plain password that the tests then type.
            db.AddToUsers(New User With {.Username = UserName, .Password = "secret", .DisplayName = "Test User", .IsActive = True, .IsAdmin = False})
            db.SaveChanges()
        End Using
    End Sub

    <Fact>
    Public Sub RightPasswordFillsUserInformation()
        Assert.True(New Security().AuthenticateUser(UserName, "secret", Info, ErrorDesc))
        Assert.Equal("Test User", Info.DisplayName)
        Assert.True(Info.IsActive)
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefused()
        Assert.False(New Security().AuthenticateUser(UserName, "wrong", Info, ErrorDesc))
        Assert.Equal("User information not found.", ErrorDesc)
        ' A refused sign-in leaves DisplayName empty in the information passed in.
        Assert.Equal(String.Empty, Info.DisplayName)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Using db As New NorleTixsEntities
            ' Dispose runs even when an assertion fails, so the user added in the constructor is
            ' always removed by its name.
            db.ExecuteStoreCommand("DELETE FROM Users WHERE Username = {0}", UserName)
        End Using
    End Sub
End Class
