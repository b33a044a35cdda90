<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.txtDatos = New System.Windows.Forms.TextBox()
        Me.cmdEnviar = New System.Windows.Forms.Button()
        Me.grpPuerto = New System.Windows.Forms.GroupBox()
        Me.lblPuerto = New System.Windows.Forms.Label()
        Me.cmdActualizar = New System.Windows.Forms.Button()
        Me.cboPuertos = New System.Windows.Forms.ComboBox()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtASCII = New System.Windows.Forms.TextBox()
        Me.cmdArmaCadena = New System.Windows.Forms.Button()
        Me.grpPuerto.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtDatos
        '
        Me.txtDatos.Location = New System.Drawing.Point(12, 12)
        Me.txtDatos.Multiline = True
        Me.txtDatos.Name = "txtDatos"
        Me.txtDatos.Size = New System.Drawing.Size(217, 226)
        Me.txtDatos.TabIndex = 0
        '
        'cmdEnviar
        '
        Me.cmdEnviar.Location = New System.Drawing.Point(398, 103)
        Me.cmdEnviar.Name = "cmdEnviar"
        Me.cmdEnviar.Size = New System.Drawing.Size(67, 26)
        Me.cmdEnviar.TabIndex = 1
        Me.cmdEnviar.Text = "ENVIAR"
        Me.cmdEnviar.UseVisualStyleBackColor = True
        '
        'grpPuerto
        '
        Me.grpPuerto.Controls.Add(Me.lblPuerto)
        Me.grpPuerto.Controls.Add(Me.cmdActualizar)
        Me.grpPuerto.Controls.Add(Me.cboPuertos)
        Me.grpPuerto.Location = New System.Drawing.Point(244, 12)
        Me.grpPuerto.Name = "grpPuerto"
        Me.grpPuerto.Size = New System.Drawing.Size(221, 85)
        Me.grpPuerto.TabIndex = 2
        Me.grpPuerto.TabStop = False
        Me.grpPuerto.Text = "Puerto COM"
        '
        'lblPuerto
        '
        Me.lblPuerto.AutoSize = True
        Me.lblPuerto.Location = New System.Drawing.Point(94, 25)
        Me.lblPuerto.Name = "lblPuerto"
        Me.lblPuerto.Size = New System.Drawing.Size(117, 39)
        Me.lblPuerto.TabIndex = 2
        Me.lblPuerto.Text = "Seleccione un puerto" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "COM de los disponibles" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "en el sistema."
        '
        'cmdActualizar
        '
        Me.cmdActualizar.Location = New System.Drawing.Point(19, 19)
        Me.cmdActualizar.Name = "cmdActualizar"
        Me.cmdActualizar.Size = New System.Drawing.Size(64, 26)
        Me.cmdActualizar.TabIndex = 1
        Me.cmdActualizar.Text = "Actualizar"
        Me.cmdActualizar.UseVisualStyleBackColor = True
        '
        'cboPuertos
        '
        Me.cboPuertos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPuertos.DropDownWidth = 64
        Me.cboPuertos.FormattingEnabled = True
        Me.cboPuertos.Location = New System.Drawing.Point(19, 51)
        Me.cboPuertos.Name = "cboPuertos"
        Me.cboPuertos.Size = New System.Drawing.Size(64, 21)
        Me.cboPuertos.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtASCII)
        Me.GroupBox1.Location = New System.Drawing.Point(244, 135)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(221, 103)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Cadena ASCII"
        '
        'txtASCII
        '
        Me.txtASCII.Location = New System.Drawing.Point(6, 19)
        Me.txtASCII.Multiline = True
        Me.txtASCII.Name = "txtASCII"
        Me.txtASCII.ReadOnly = True
        Me.txtASCII.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtASCII.Size = New System.Drawing.Size(209, 78)
        Me.txtASCII.TabIndex = 0
        '
        'cmdArmaCadena
        '
        Me.cmdArmaCadena.Location = New System.Drawing.Point(244, 103)
        Me.cmdArmaCadena.Name = "cmdArmaCadena"
        Me.cmdArmaCadena.Size = New System.Drawing.Size(148, 26)
        Me.cmdArmaCadena.TabIndex = 4
        Me.cmdArmaCadena.Text = "Armar cadena ASCII"
        Me.cmdArmaCadena.UseVisualStyleBackColor = True
        '
        'frmPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(479, 250)
        Me.Controls.Add(Me.cmdArmaCadena)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grpPuerto)
        Me.Controls.Add(Me.cmdEnviar)
        Me.Controls.Add(Me.txtDatos)
        Me.Name = "frmPrincipal"
        Me.Text = "Manda Bytes"
        Me.grpPuerto.ResumeLayout(False)
        Me.grpPuerto.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDatos As System.Windows.Forms.TextBox
    Friend WithEvents cmdEnviar As System.Windows.Forms.Button
    Friend WithEvents grpPuerto As System.Windows.Forms.GroupBox
    Friend WithEvents cboPuertos As System.Windows.Forms.ComboBox
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents cmdActualizar As System.Windows.Forms.Button
    Friend WithEvents lblPuerto As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtASCII As System.Windows.Forms.TextBox
    Friend WithEvents cmdArmaCadena As System.Windows.Forms.Button

End Class
