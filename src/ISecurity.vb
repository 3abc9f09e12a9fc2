''' <summary>
''' The sign-in call that Security offers to other programs.
''' </summary>
Public Interface ISecurity
    Function AuthenticateUser(ByVal UserName As String, ByVal UserPassword As String, ByRef UserInformation As UserInformation, ByRef ErrorDesc As String) As Boolean
End Interface
