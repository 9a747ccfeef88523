''' <summary>
''' Splash form class; its declaration here adds no members or logic.
''' </summary>
Public Class splash_form

End Class
