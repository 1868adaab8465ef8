''' <summary>
''' Drives Form1 through its buttons and checks its text boxes, log and output file. Each test shows
''' a fresh form. ClickClosingBoxes works because the Windows Forms timer keeps ticking inside a
''' modal box's message loop, so the blocking PerformClick can return. Procesar fills the origin and
''' destination boxes, clicks btnProcesar and asserts how many boxes appeared before the test
''' inspects the form.
''' </summary>
Public Class Form1Tests

	Private Function NewForm() As Form1
		Dim form As New Form1
		form.Show()
		Return form
	End Function

	' Clicks the button; a timer accepts (OK) each modal box (MsgBox, file dialog) that the click opens.
	' Returns how many boxes were closed.
	Private Function ClickClosingBoxes(ByVal form As Form1, ByVal button As Button) As Integer
		Dim closed As Integer = 0
		Dim timer As New Timer With {.Interval = 200}
		AddHandler timer.Tick, Sub()
			' The open forms are copied to a list first, since accepting a box closes it and
			' changes OpenForms during the loop.
			For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
				If open IsNot form Then open.AcceptButton.PerformClick() : closed += 1 : timer.Stop()
			Next
		End Sub
		timer.Start()
		button.PerformClick()
		' Reached only after the click's handler, including any boxes it opened, has returned.
		timer.Dispose()
		Return closed
	End Function

	' Fills both boxes and clicks Procesar, checking how many modal boxes it opened.
	Private Function Procesar(ByVal origen As String, ByVal destino As String, ByVal boxes As Integer) As Form1
		Dim form = NewForm()
		form.txtOrigen.Text = origen
		form.txtDestino.Text = destino
		Assert.Equal(boxes, ClickClosingBoxes(form, form.btnProcesar))
		Return form
	End Function

	<Fact>
	Public Sub WindowOpensWithPlaceholderBackground()
		Using form = NewForm()
			Assert.True(form.Visible)
			' A fresh form has a 1x1 background image and shows 0 % progress.
			Assert.Equal(New Drawing.Size(1, 1), form.BackgroundImage.Size)
			Assert.Equal("0 %", form.txtPorcentaje.Text)
		End Using
	End Sub

	<Fact>
	Public Sub ProcesarReplacesTaggedLinesAndLogsCounts()
		Dim origen = IO.Path.GetTempFileName(), destino = IO.Path.GetTempFileName()
		' Covers indented tags, several tags on one line, NOMCONT beside NOM, and EDAD and CIUDAD,
		' which stay unchanged.
		IO.File.WriteAllLines(origen, {
			"<DATOS>",
			"<NOM>Juan</NOM>",
			"    <APE1>Perez</APE1>",
			"<NOMCONT>Pedro</NOMCONT>",
			"<FICHA><APE1>Garcia</APE1><EDAD>40</EDAD><NOM>Luis</NOM><NOM>Eva</NOM></FICHA>",
			"<NOM>Ana</NOM>",
			"<CIUDAD>Madrid, Centro, UE</CIUDAD>",
			"</DATOS>"})
		Using form = Procesar(origen, destino, 1)
			Assert.Equal({
				"<DATOS>",
				"<NOM>Nombre</NOM>",
				"    <APE1>Apellido 1</APE1>",
				"<NOMCONT>Nombre</NOMCONT>",
				"<FICHA><APE1>Apellido 1</APE1><EDAD>40</EDAD><NOM>Nombre</NOM><NOM>Nombre</NOM></FICHA>",
				"<NOM>Nombre</NOM>",
				"<CIUDAD>Madrid, Centro, UE</CIUDAD>",
				"</DATOS>"}, IO.File.ReadAllLines(destino))
			Assert.Contains(vbNewLine & "Nº DE LÍNEAS TOTALES: 8" & vbNewLine & "NOM: 4" & vbNewLine & "APE1: 2" & vbNewLine & "NOMCONT: 1" & vbNewLine & "HORA DE FIN: ", form.txtLog.Text)
			Assert.Equal("0 %", form.txtPorcentaje.Text)
		End Using
	End Sub

	<Fact>
	Public Sub ProcesarLogsErrorsAndClosesFiles()
		' A missing origin opens no box and logs VB error 53, file not found.
		Using form = Procesar(IO.Path.Combine(IO.Path.GetTempPath(), "no-existe.xml"), IO.Path.GetTempFileName(), 0)
			Assert.Contains("ERROR ******************" & vbNewLine & "Código de Error: 53" & vbNewLine, form.txtLog.Text)
			Assert.Contains("Descripción: ", form.txtLog.Text)
		End Using
		' A destination that can't be written: the origin is closed again, so the next run works.
		Dim origen = IO.Path.GetTempFileName()
		' A destination inside a folder that doesn't exist gives error 76, path not found.
		Using form = Procesar(origen, IO.Path.Combine(origen & ".no-existe", "destino.xml"), 0)
			Assert.Contains("Código de Error: 76" & vbNewLine, form.txtLog.Text)
			form.txtDestino.Text = IO.Path.GetTempFileName()
			Assert.Equal(1, ClickClosingBoxes(form, form.btnProcesar))
			' No ERROR text after the second run shows the log is rewritten on each run.
			Assert.DoesNotContain("ERROR", form.txtLog.Text)
		End Using
	End Sub

	<Fact>
	Public Sub CambiarPutsDialogFileNameInItsBox()
		Using form = NewForm()
			CambiarFillsBox(form, form.btnCambiarOrigen, form.txtOrigen, IO.Path.GetTempFileName())
			Assert.Equal("", form.txtDestino.Text)
			Dim origen = form.txtOrigen.Text
			CambiarFillsBox(form, form.btnCambiarDestino, form.txtDestino, IO.Path.GetTempFileName())
			Assert.Equal(origen, form.txtOrigen.Text)
		End Using
	End Sub

	Private Sub CambiarFillsBox(ByVal form As Form1, ByVal button As Button, ByVal box As TextBox, ByVal fileName As String)
		' Preset so that accepting the dialog hands back this name.
		form.cdArchivosOpen.FileName = fileName
		Assert.Equal(1, ClickClosingBoxes(form, button))
		Assert.Equal(fileName, box.Text)
	End Sub

End Class
