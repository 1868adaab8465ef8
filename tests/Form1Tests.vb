Public Class Form1Tests

	Private Function NewForm() As Form1
		Dim form As New Form1
		form.Show()
		Return form
	End Function

	<Fact>
	Public Sub WindowOpensWithPlaceholderBackground()
		Using form = NewForm()
			Assert.True(form.Visible)
			Assert.Equal(New Drawing.Size(1, 1), form.BackgroundImage.Size)
			Assert.Equal("0 %", form.txtPorcentaje.Text)
		End Using
	End Sub

End Class
