<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Form1
#Region "Código generado por el Diseñador de Windows Forms "
	Public Sub New()
		MyBase.New()
		'El Diseñador de Windows Forms requiere esta llamada.
		InitializeComponent()
	End Sub
	'Form reemplaza a Dispose para limpiar la lista de componentes.
	Overloads Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Requerido por el Diseñador de Windows Forms
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents txtLog As System.Windows.Forms.TextBox
	Public WithEvents btnProcesar As System.Windows.Forms.Button
	Public WithEvents txtOrigen As System.Windows.Forms.TextBox
	Public WithEvents btnCambiarOrigen As System.Windows.Forms.Button
	Public WithEvents txtDestino As System.Windows.Forms.TextBox
	Public WithEvents btnCambiarDestino As System.Windows.Forms.Button
	Public cdArchivosOpen As System.Windows.Forms.OpenFileDialog
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents txtPorcentaje As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
	'Puede modificarse utilizando el Diseñador de Windows Forms.
	'No lo modifique con el editor de código.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.txtLog = New System.Windows.Forms.TextBox
        Me.btnProcesar = New System.Windows.Forms.Button
        Me.txtOrigen = New System.Windows.Forms.TextBox
        Me.btnCambiarOrigen = New System.Windows.Forms.Button
        Me.txtDestino = New System.Windows.Forms.TextBox
        Me.btnCambiarDestino = New System.Windows.Forms.Button
        Me.cdArchivosOpen = New System.Windows.Forms.OpenFileDialog
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtPorcentaje = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'txtLog
        '
        Me.txtLog.AcceptsReturn = True
        Me.txtLog.BackColor = System.Drawing.SystemColors.Window
        Me.txtLog.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLog.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLog.Location = New System.Drawing.Point(32, 192)
        Me.txtLog.MaxLength = 0
        Me.txtLog.Multiline = True
        Me.txtLog.Name = "txtLog"
        Me.txtLog.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLog.Size = New System.Drawing.Size(481, 321)
        Me.txtLog.TabIndex = 8
        '
        'btnProcesar
        '
        Me.btnProcesar.BackColor = System.Drawing.SystemColors.Control
        Me.btnProcesar.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnProcesar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnProcesar.Location = New System.Drawing.Point(424, 152)
        Me.btnProcesar.Name = "btnProcesar"
        Me.btnProcesar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnProcesar.Size = New System.Drawing.Size(81, 33)
        Me.btnProcesar.TabIndex = 6
        Me.btnProcesar.Text = "Procesar"
        Me.btnProcesar.UseVisualStyleBackColor = False
        '
        'txtOrigen
        '
        Me.txtOrigen.AcceptsReturn = True
        Me.txtOrigen.BackColor = System.Drawing.SystemColors.Window
        Me.txtOrigen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOrigen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOrigen.Location = New System.Drawing.Point(40, 96)
        Me.txtOrigen.MaxLength = 0
        Me.txtOrigen.Name = "txtOrigen"
        Me.txtOrigen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOrigen.Size = New System.Drawing.Size(217, 19)
        Me.txtOrigen.TabIndex = 3
        '
        'btnCambiarOrigen
        '
        Me.btnCambiarOrigen.BackColor = System.Drawing.SystemColors.Control
        Me.btnCambiarOrigen.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCambiarOrigen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCambiarOrigen.Location = New System.Drawing.Point(264, 93)
        Me.btnCambiarOrigen.Name = "btnCambiarOrigen"
        Me.btnCambiarOrigen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCambiarOrigen.Size = New System.Drawing.Size(57, 25)
        Me.btnCambiarOrigen.TabIndex = 2
        Me.btnCambiarOrigen.Text = "Cambiar"
        Me.btnCambiarOrigen.UseVisualStyleBackColor = False
        '
        'txtDestino
        '
        Me.txtDestino.AcceptsReturn = True
        Me.txtDestino.BackColor = System.Drawing.SystemColors.Window
        Me.txtDestino.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDestino.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDestino.Location = New System.Drawing.Point(40, 144)
        Me.txtDestino.MaxLength = 0
        Me.txtDestino.Name = "txtDestino"
        Me.txtDestino.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDestino.Size = New System.Drawing.Size(217, 19)
        Me.txtDestino.TabIndex = 1
        '
        'btnCambiarDestino
        '
        Me.btnCambiarDestino.BackColor = System.Drawing.SystemColors.Control
        Me.btnCambiarDestino.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCambiarDestino.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCambiarDestino.Location = New System.Drawing.Point(264, 141)
        Me.btnCambiarDestino.Name = "btnCambiarDestino"
        Me.btnCambiarDestino.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCambiarDestino.Size = New System.Drawing.Size(57, 25)
        Me.btnCambiarDestino.TabIndex = 0
        Me.btnCambiarDestino.Text = "Cambiar"
        Me.btnCambiarDestino.UseVisualStyleBackColor = False
        '
        'cdArchivosOpen
        '
        Me.cdArchivosOpen.DefaultExt = "xml"
        Me.cdArchivosOpen.FileName = "*.xml"
        Me.cdArchivosOpen.Title = "Archivo XML"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(400, 584)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(121, 25)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "versión 1.0"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtPorcentaje
        '
        Me.txtPorcentaje.BackColor = System.Drawing.SystemColors.Control
        Me.txtPorcentaje.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtPorcentaje.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtPorcentaje.Location = New System.Drawing.Point(32, 520)
        Me.txtPorcentaje.Name = "txtPorcentaje"
        Me.txtPorcentaje.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPorcentaje.Size = New System.Drawing.Size(481, 49)
        Me.txtPorcentaje.TabIndex = 7
        Me.txtPorcentaje.Text = "0 %"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(40, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(160, 17)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Archivo XML Origen"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(40, 128)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(113, 17)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Archivo XML Destino"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(534, 613)
        Me.Controls.Add(Me.txtLog)
        Me.Controls.Add(Me.btnProcesar)
        Me.Controls.Add(Me.txtOrigen)
        Me.Controls.Add(Me.btnCambiarOrigen)
        Me.Controls.Add(Me.txtDestino)
        Me.Controls.Add(Me.btnCambiarDestino)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtPorcentaje)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "SIUSS Anonimizador de XML Validador"
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
