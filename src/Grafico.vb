''' <summary>
''' The climatic curve drawn by Programmazione.impostagrafico.
''' </summary>
Public Class Grafico

End Class
