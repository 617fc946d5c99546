<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DetalleNocturnidad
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
        Me.Grid_Datos = New System.Windows.Forms.DataGridView()
        Me.CENTRO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FECHA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HORAS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.Grid_Datos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grid_Datos
        '
        Me.Grid_Datos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid_Datos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CENTRO, Me.FECHA, Me.HORAS})
        Me.Grid_Datos.Location = New System.Drawing.Point(12, 12)
        Me.Grid_Datos.Name = "Grid_Datos"
        Me.Grid_Datos.Size = New System.Drawing.Size(570, 324)
        Me.Grid_Datos.TabIndex = 24
        '
        'CENTRO
        '
        Me.CENTRO.HeaderText = "CENTRO"
        Me.CENTRO.Name = "CENTRO"
        Me.CENTRO.Width = 325
        '
        'FECHA
        '
        Me.FECHA.HeaderText = "FECHA"
        Me.FECHA.Name = "FECHA"
        '
        'HORAS
        '
        Me.HORAS.HeaderText = "HORAS"
        Me.HORAS.Name = "HORAS"
        '
        'DetalleNocturnidad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(585, 338)
        Me.Controls.Add(Me.Grid_Datos)
        Me.Name = "DetalleNocturnidad"
        Me.Text = "Form1"
        CType(Me.Grid_Datos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Grid_Datos As DataGridView
    Friend WithEvents CENTRO As DataGridViewTextBoxColumn
    Friend WithEvents FECHA As DataGridViewTextBoxColumn
    Friend WithEvents HORAS As DataGridViewTextBoxColumn
End Class
