<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.textLabel = New System.Windows.Forms.Label()
        Me.acptButton = New System.Windows.Forms.Button()
        Me.passTextBox = New System.Windows.Forms.TextBox()
        Me.userTextBox = New System.Windows.Forms.TextBox()
        Me.passLabel = New System.Windows.Forms.Label()
        Me.userLabel = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel1.Controls.Add(Me.textLabel)
        Me.Panel1.Controls.Add(Me.acptButton)
        Me.Panel1.Controls.Add(Me.passTextBox)
        Me.Panel1.Controls.Add(Me.userTextBox)
        Me.Panel1.Controls.Add(Me.passLabel)
        Me.Panel1.Controls.Add(Me.userLabel)
        Me.Panel1.Location = New System.Drawing.Point(24, 17)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(547, 216)
        Me.Panel1.TabIndex = 1
        '
        'textLabel
        '
        Me.textLabel.AutoSize = True
        Me.textLabel.ForeColor = System.Drawing.Color.Red
        Me.textLabel.Location = New System.Drawing.Point(274, 131)
        Me.textLabel.Name = "textLabel"
        Me.textLabel.Size = New System.Drawing.Size(39, 13)
        Me.textLabel.TabIndex = 4
        Me.textLabel.Text = "Label1"
        Me.textLabel.Visible = False
        '
        'acptButton
        '
        Me.acptButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.acptButton.Location = New System.Drawing.Point(221, 160)
        Me.acptButton.Name = "acptButton"
        Me.acptButton.Size = New System.Drawing.Size(152, 44)
        Me.acptButton.TabIndex = 3
        Me.acptButton.Text = "Aceptar"
        Me.acptButton.UseVisualStyleBackColor = True
        '
        'passTextBox
        '
        Me.passTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.passTextBox.Location = New System.Drawing.Point(212, 75)
        Me.passTextBox.Name = "passTextBox"
        Me.passTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.passTextBox.Size = New System.Drawing.Size(317, 31)
        Me.passTextBox.TabIndex = 2
        '
        'userTextBox
        '
        Me.userTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.userTextBox.Location = New System.Drawing.Point(212, 38)
        Me.userTextBox.Name = "userTextBox"
        Me.userTextBox.Size = New System.Drawing.Size(317, 31)
        Me.userTextBox.TabIndex = 1
        '
        'passLabel
        '
        Me.passLabel.AutoSize = True
        Me.passLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.passLabel.Location = New System.Drawing.Point(14, 82)
        Me.passLabel.Name = "passLabel"
        Me.passLabel.Size = New System.Drawing.Size(174, 31)
        Me.passLabel.TabIndex = 0
        Me.passLabel.Text = "Contraseña:"
        '
        'userLabel
        '
        Me.userLabel.AutoSize = True
        Me.userLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.userLabel.Location = New System.Drawing.Point(29, 39)
        Me.userLabel.Name = "userLabel"
        Me.userLabel.Size = New System.Drawing.Size(124, 31)
        Me.userLabel.TabIndex = 0
        Me.userLabel.Text = "Usuario:"
        '
        'frmLogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(594, 245)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmLogin"
        Me.Text = "Login"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents acptButton As System.Windows.Forms.Button
    Friend WithEvents passTextBox As System.Windows.Forms.TextBox
    Friend WithEvents userTextBox As System.Windows.Forms.TextBox
    Friend WithEvents passLabel As System.Windows.Forms.Label
    Friend WithEvents userLabel As System.Windows.Forms.Label
    Friend WithEvents textLabel As System.Windows.Forms.Label
End Class
