''' <summary>
''' One user's admin flag, active flag and display name, defaulting to off and empty.
''' </summary>
Public Class UserInformation
    Public Property IsAdmin As Boolean = False
    Public Property IsActive As Boolean = False
    Public Property DisplayName As String = String.Empty

End Class
