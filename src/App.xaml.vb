''' <summary>
''' Starts the program: StartupUri opens the Desktop page in a navigation window, so its buttons
''' can navigate to the other pages.
''' </summary>
Class App

End Class
