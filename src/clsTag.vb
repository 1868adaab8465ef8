''' <summary>
''' Pairs a label string with its content string, both public fields.
''' </summary>
Friend Class clsTag
	Public Etiqueta As String
	Public Contenido As String
End Class
