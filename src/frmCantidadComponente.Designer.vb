<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCantidadComponente
	Inherits System.Windows.Forms.Form

	Private components As System.ComponentModel.IContainer

	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents txtCantidad As System.Windows.Forms.TextBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents cmdCancelar As System.Windows.Forms.Button
	Friend WithEvents cmdGuardar As System.Windows.Forms.Button
<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCantidadComponente))
		Me.Panel1 = New System.Windows.Forms.Panel()
		Me.cmdCancelar = New System.Windows.Forms.Button()
		Me.cmdGuardar = New System.Windows.Forms.Button()
		Me.txtCantidad = New System.Windows.Forms.TextBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Panel1.SuspendLayout()
		Me.SuspendLayout()
		'
		'Panel1
		'
		Me.Panel1.Controls.Add(Me.cmdCancelar)
		Me.Panel1.Controls.Add(Me.cmdGuardar)
		Me.Panel1.Controls.Add(Me.txtCantidad)
		Me.Panel1.Controls.Add(Me.Label1)
		Me.Panel1.Location = New System.Drawing.Point(4, 8)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(220, 224)
		Me.Panel1.TabIndex = 20
		'
		'cmdCancelar
		'
		Me.cmdCancelar.BackColor = System.Drawing.Color.White
		Me.cmdCancelar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
		Me.cmdCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdCancelar.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancelar.ForeColor = System.Drawing.Color.Black
		Me.cmdCancelar.Image = CType(resources.GetObject("cmdCancelar.Image"), System.Drawing.Image)
		Me.cmdCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.cmdCancelar.Location = New System.Drawing.Point(48, 52)
		Me.cmdCancelar.Name = "cmdCancelar"
		Me.cmdCancelar.Size = New System.Drawing.Size(56, 60)
		Me.cmdCancelar.TabIndex = 64
		Me.cmdCancelar.Text = "..."
		Me.cmdCancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
		Me.cmdCancelar.UseVisualStyleBackColor = False
		'
		'cmdGuardar
		'
		Me.cmdGuardar.BackColor = System.Drawing.Color.White
		Me.cmdGuardar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
		Me.cmdGuardar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdGuardar.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdGuardar.ForeColor = System.Drawing.Color.Black
		Me.cmdGuardar.Image = CType(resources.GetObject("cmdGuardar.Image"), System.Drawing.Image)
		Me.cmdGuardar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.cmdGuardar.Location = New System.Drawing.Point(100, 104)
		Me.cmdGuardar.Name = "cmdGuardar"
		Me.cmdGuardar.Size = New System.Drawing.Size(108, 112)
		Me.cmdGuardar.TabIndex = 116
		Me.cmdGuardar.Text = "..."
		Me.cmdGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
		Me.cmdGuardar.UseVisualStyleBackColor = False
		'
		'txtCantidad
		'
		Me.txtCantidad.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCantidad.Location = New System.Drawing.Point(144, 148)
		Me.txtCantidad.Name = "txtCantidad"
		Me.txtCantidad.Size = New System.Drawing.Size(152, 156)
		Me.txtCantidad.TabIndex = 160
		Me.txtCantidad.Text = "0"
		Me.txtCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label1
		'
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.Location = New System.Drawing.Point(184, 188)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(192, 196)
		Me.Label1.TabIndex = 200
		Me.Label1.Text = "Atención"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'frmCantidadComponente
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(220, 224)
		Me.Controls.Add(Me.Panel1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Name = "frmCantidadComponente"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Panel1.ResumeLayout(False)
		Me.Panel1.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
End Class
