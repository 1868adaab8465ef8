''' <summary>
''' Pairs a label string with an integer count, both public fields.
''' </summary>
Friend Class clsContador
	Public Etiqueta As String
	Public Contador As Integer
End Class
