''' <summary>
''' Shared copies of the same three user fields, one value per application.
''' </summary>
Public Class clsCommon
    Public Shared DisplayName As String = String.Empty
    Public Shared IsActive As Boolean = False
    Public Shared IsAdmin As Boolean = False

End Class
