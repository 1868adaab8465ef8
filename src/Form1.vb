''' <summary>
''' Anonymises a line-based text file by overwriting the contents of a fixed list of tagged elements
''' with placeholder text. Form1_Load fills colTags with tag names and their replacement texts
''' through addEtiqueta. btnProcesar_Click reads the source file twice: the first pass counts lines
''' for progress reporting, and the second replaces matching elements line by line and writes each
''' line to the destination. The second pass also keeps a per-tag tally of replacements and appends
''' it to the log.
''' </summary>
Friend Class Form1
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Holds clsTag entries in insertion order, keyed by tag name. etiquetaPersonal uses that order
	''' to pick which tag to handle first.
	''' </summary>
	Dim colTags As New Collection
	
	
    Private Sub btnCambiarOrigen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCambiarOrigen.Click
        If cdArchivosOpen.ShowDialog() = DialogResult.OK Then txtOrigen.Text = cdArchivosOpen.FileName
	End Sub
	
	
    Private Sub btnCambiarDestino_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCambiarDestino.Click
        If cdArchivosOpen.ShowDialog() = DialogResult.OK Then txtDestino.Text = cdArchivosOpen.FileName
	End Sub
	
	
    Private Sub btnProcesar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnProcesar.Click
		
		Dim linea_mem As String
		Dim pendiente As String
		Dim patron As String
		Dim veces As Integer
		
		Dim colAlerta As New Collection
		' From here on, any unhandled error jumps to manejoErrores, which closes both file numbers
		' and writes the error to the log.
		On Error GoTo manejoErrores
		txtLog.Text = "HORA DE INICIO: " & Now & vbNewLine
		
		'Conocer número de líneas
		Dim cont As Int32 = 0
		Dim prevision As Int32
		Dim etiqueta As clsTag
        ' The first pass reads every line only to count them, so the second pass can show a
        ' percentage.
        FileOpen(1, txtOrigen.Text, OpenMode.Input)

		txtPorcentaje.Text = "Paso 1 de 2: Calculando "
		Do Until EOF(1)
			cont = cont + 1
			linea_mem = LineInput(1)
            ' Every 300000 lines a dot is appended and pending events are pumped, so the form
            ' repaints during long reads.
            If cont Mod 300000 = 0 Then
                txtPorcentaje.Text = txtPorcentaje.Text & "."
                Application.DoEvents()
                Application.DoEvents()
                Application.DoEvents()
            End If

			
		Loop 
		FileClose(1)
		
		
		prevision = cont
		cont = 0
		txtLog.Text = txtLog.Text & "Nº DE LÍNEAS TOTALES: " & prevision & vbNewLine
		FileOpen(1, txtOrigen.Text, OpenMode.Input)
		FileOpen(2, txtDestino.Text, OpenMode.Output)
		txtPorcentaje.Text = "Paso 2 de 2: Procesando: 0 %"
		Do Until EOF(1)
			cont = cont + 1
            linea_mem = LineInput(1)
            ' Each listed element is replaced where it stands (up to its closing tag, or to the end
            ' of the line), and the rest of the line is kept. pendiente is what is left to search.
            pendiente = linea_mem
            etiqueta = etiquetaPersonal(pendiente)
            Do While Not etiqueta Is Nothing
            ' The lazy match stops at the first closing tag, or at the end of the line when there
            ' is none. For example, with NOM, "<NOM>Ana</NOM> x" becomes "<NOM>Nombre</NOM> x".
            patron = "<" & etiqueta.Etiqueta & ">.*?(</" & etiqueta.Etiqueta & ">|$)"
            ' The count is taken from pendiente, so elements already removed while handling
            ' earlier tags on this line are not counted.
            veces = Regex.Matches(pendiente, patron).Count
            linea_mem = Regex.Replace(linea_mem, patron, "<" & etiqueta.Etiqueta & ">" & etiqueta.Contenido & "</" & etiqueta.Etiqueta & ">")
            ' Matches for this tag are deleted from pendiente so the next etiquetaPersonal call
            ' finds a different tag. Without this the loop would keep returning the same tag.
            pendiente = Regex.Replace(pendiente, patron, "")
				
			Dim objeto As clsContador
			On Error Resume Next
			' Reading a missing key from a Collection raises error 5. That error marks the first
			' time this tag is seen, so a new counter is created for it.
			objeto = colAlerta.Item(etiqueta.Etiqueta)
			If Err.Number = 5 Then
				objeto = New clsContador
				objeto.Etiqueta = etiqueta.Etiqueta
				objeto.Contador = veces
				colAlerta.Add(objeto, objeto.Etiqueta)
			Else
				objeto.Contador = objeto.Contador + veces
			End If
			On Error GoTo manejoErrores
            etiqueta = etiquetaPersonal(pendiente)
			Loop
                PrintLine(2, linea_mem)
                If cont Mod 1000 = 0 Then
                    txtPorcentaje.Text = "Paso 2 de 2: Procesado: " & Int((cont / prevision) * 100) & " %"
                    Application.DoEvents()
                    Application.DoEvents()
                    Application.DoEvents()
                End If

			
		Loop 
		
		FileClose(1)
		FileClose(2)
		
		Dim objeto1 As clsContador
		' The counters come out in the order each tag was first replaced.
		For Each objeto1 In colAlerta
			txtLog.Text = txtLog.Text & objeto1.Etiqueta & ": " & objeto1.Contador & vbNewLine
		Next 
		txtPorcentaje.Text = "Paso 2 de 2: Procesado: 100 %"
		MsgBox("PROCESO FINALIZADO")
		txtPorcentaje.Text = "0 %"
		txtLog.Text = txtLog.Text & "HORA DE FIN: " & Now & vbNewLine
		
		Exit Sub
manejoErrores: 
		FileClose(1, 2)
		txtLog.Text = txtLog.Text & "ERROR ******************" & vbNewLine & "Código de Error: " & Err.Number & vbNewLine & "Línea: " & Err.Number & vbNewLine & "Descripción: " & Err.Description & vbNewLine
	End Sub
	
	
    Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		'20070817
		addEtiqueta(colTags, "NOMCONT", "Nombre")
		addEtiqueta(colTags, "APE1CONT", "Apellido 1 Cont. 1")
		addEtiqueta(colTags, "APE2CONT", "Apellido 2 Cont. 1")
		addEtiqueta(colTags, "DOMCONT", "Domicilio Contacto")
		addEtiqueta(colTags, "TELCONT1", "88888888")
		addEtiqueta(colTags, "TELCONT2", "99999999")
		
		addEtiqueta(colTags, "NOMCONT2", "Nombre")
		addEtiqueta(colTags, "APE1CONT2", "Apellido 1 Cont. 2")
		addEtiqueta(colTags, "APE2CONT2", "Apellido 2 Cont. 2")
		addEtiqueta(colTags, "DOMCONT2", "Domicilio contacto 2")
		addEtiqueta(colTags, "TELCONT12", "88888888")
		addEtiqueta(colTags, "TELCONT22", "99999999")
		
		
		addEtiqueta(colTags, "NOM", "Nombre")
		addEtiqueta(colTags, "APE1", "Apellido 1")
		addEtiqueta(colTags, "APE2", "Apellido 2")
		
		addEtiqueta(colTags, "DOMICI", "Domicilio")
		addEtiqueta(colTags, "NTELEF1", "88888888")
		addEtiqueta(colTags, "NTELEF2", "99999999")
		
		addEtiqueta(colTags, "NUMDNI", "11111111H")
		addEtiqueta(colTags, "NOMAPELPERPETRA", "Nombre Perpret.")
		addEtiqueta(colTags, "DOMPERPETRA", "Domicilio Perpret.")
		addEtiqueta(colTags, "TELPERPETRA", "88888888")

        addEtiqueta(colTags, "NTELEF", "88888888")

        addEtiqueta(colTags, "DAPEL1", "Apellido 1")
        addEtiqueta(colTags, "DAPEL2", "Apellido 2")
        addEtiqueta(colTags, "DNOMBR", "Nombre")

        addEtiqueta(colTags, "NUMTARJSANIT", "0000000000") 'Tarjeta Sanitaria
        addEtiqueta(colTags, "NOMAPESPERCEP", "Nombre y Apellidos") 'Familiar
        addEtiqueta(colTags, "NOMAPELS", "Nombre y Apellidos") 'Afectado

		
		
	End Sub
	
	
	''' <summary>
	''' Reverses camino and finds the first backslash in the reversed string, which gives the number
	''' of characters before the last backslash. For example, "C:\a\b.txt" has length 10 and its
	''' reversed form has a backslash at 6, so the result is 4. With no backslash, the result is the
	''' full length.
	''' </summary>
	Private Function busquedaInv(ByRef camino As String) As Short
		Dim item As Short
		Dim cadena As String
		
		For item = Len(camino) To 1 Step - 1
			cadena = cadena & Mid(camino, item, 1)
		Next 
		
		busquedaInv = Len(camino) - InStr(cadena, "\")
	End Function
	
	Private Function etiquetaPersonal(ByRef linea As String) As clsTag
		Dim retorno As clsTag
		Dim item As Short
		retorno = Nothing
		For item = 1 To colTags.Count
			' The search includes both angle brackets, so "<NOMCONT>" does not match "<NOMCONT2>".
			If InStr(linea, "<" & colTags.Item(item).Etiqueta & ">") > 0 Then
				retorno = colTags.Item(item)
			End If
			If Not retorno Is Nothing Then Exit For
		Next 
		
		etiquetaPersonal = retorno
	End Function
	
	''' <summary>
	''' Every character whose code is below 32 or above 126 becomes "_". Because linea is ByRef, the
	''' caller's string is changed as well as returned.
	''' </summary>
	Private Function eliminarCaracteres(ByRef linea As String) As String
		
		If InStr(linea, "DISTRI") > 0 Then
		End If
		
		Dim item As Short
		For item = 1 To Len(linea)
			
			If Asc(Mid(linea, item, 1)) < 32 Or Asc(Mid(linea, item, 1)) > 126 Then
				
				Mid(linea, item, 1) = "_"
			End If
		Next 
		
		eliminarCaracteres = linea
	End Function
	
	Private Sub addEtiqueta(ByRef coleccion As Collection, ByRef etiqueta As String, ByRef texto As String)
		Dim objeto As clsTag = New clsTag
		With objeto
			.Contenido = texto
			.Etiqueta = etiqueta
		End With 
		' The tag name is the key, so adding the same name twice raises an error.
		coleccion.Add(objeto, objeto.Etiqueta)
		
	End Sub
End Class
