''' <summary>
''' Behaviour comes from the SolmeRen base; the designer part adds a docked label.
''' </summary>
Public Class labelTag

End Class
