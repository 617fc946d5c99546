<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DetallePlusAlimentacion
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
        Me.Grid_PlusAlimentacion = New System.Windows.Forms.DataGridView()
        Me.CENTRO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FECHA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HORAS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.Grid_PlusAlimentacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grid_PlusAlimentacion
        '
        Me.Grid_PlusAlimentacion.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid_PlusAlimentacion.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FECHA, Me.HORAS})
        Me.Grid_PlusAlimentacion.Location = New System.Drawing.Point(0, 3)
        Me.Grid_PlusAlimentacion.Name = "Grid_PlusAlimentacion"
        Me.Grid_PlusAlimentacion.Size = New System.Drawing.Size(570, 324)
        Me.Grid_PlusAlimentacion.TabIndex = 25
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
        'DetallePlusAlimentacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(572, 335)
        Me.Controls.Add(Me.Grid_PlusAlimentacion)
        Me.Name = "DetallePlusAlimentacion"
        Me.Text = "Form1"
        CType(Me.Grid_PlusAlimentacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Grid_PlusAlimentacion As DataGridView
    Friend WithEvents CENTRO As DataGridViewTextBoxColumn
    Friend WithEvents FECHA As DataGridViewTextBoxColumn
    Friend WithEvents HORAS As DataGridViewTextBoxColumn
End Class
