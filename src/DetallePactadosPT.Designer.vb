<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DetallePactadosPT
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TabDetallado = New System.Windows.Forms.TabControl()
        Me.Detallado = New System.Windows.Forms.TabPage()
        Me.grid_PreciosPactados = New System.Windows.Forms.DataGridView()
        Me.FECHA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ResumidoActividad = New System.Windows.Forms.TabPage()
        Me.grid_PactadosPorActividad = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ResumidoDía = New System.Windows.Forms.TabPage()
        Me.Grid_PactadosDia = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabDetallado.SuspendLayout()
        Me.Detallado.SuspendLayout()
        CType(Me.grid_PreciosPactados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ResumidoActividad.SuspendLayout()
        CType(Me.grid_PactadosPorActividad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ResumidoDía.SuspendLayout()
        CType(Me.Grid_PactadosDia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabDetallado
        '
        Me.TabDetallado.Controls.Add(Me.Detallado)
        Me.TabDetallado.Controls.Add(Me.ResumidoActividad)
        Me.TabDetallado.Controls.Add(Me.ResumidoDía)
        Me.TabDetallado.Location = New System.Drawing.Point(12, 12)
        Me.TabDetallado.Name = "TabDetallado"
        Me.TabDetallado.SelectedIndex = 0
        Me.TabDetallado.Size = New System.Drawing.Size(772, 518)
        Me.TabDetallado.TabIndex = 38
        '
        'Detallado
        '
        Me.Detallado.Controls.Add(Me.grid_PreciosPactados)
        Me.Detallado.Location = New System.Drawing.Point(4, 22)
        Me.Detallado.Name = "Detallado"
        Me.Detallado.Padding = New System.Windows.Forms.Padding(3)
        Me.Detallado.Size = New System.Drawing.Size(764, 492)
        Me.Detallado.TabIndex = 0
        Me.Detallado.Text = "Detallado"
        Me.Detallado.UseVisualStyleBackColor = True
        '
        'grid_PreciosPactados
        '
        Me.grid_PreciosPactados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_PreciosPactados.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FECHA, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5})
        Me.grid_PreciosPactados.Location = New System.Drawing.Point(6, 6)
        Me.grid_PreciosPactados.Name = "grid_PreciosPactados"
        Me.grid_PreciosPactados.RowHeadersWidth = 51
        Me.grid_PreciosPactados.Size = New System.Drawing.Size(729, 465)
        Me.grid_PreciosPactados.TabIndex = 36
        '
        'FECHA
        '
        Me.FECHA.HeaderText = "FECHA"
        Me.FECHA.MinimumWidth = 6
        Me.FECHA.Name = "FECHA"
        Me.FECHA.Width = 125
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn3.HeaderText = "ACTIVIDAD"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 330
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn4.HeaderText = "HORAS"
        Me.DataGridViewTextBoxColumn4.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 60
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn5.HeaderText = "IMPORTE"
        Me.DataGridViewTextBoxColumn5.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 60
        '
        'ResumidoActividad
        '
        Me.ResumidoActividad.Controls.Add(Me.grid_PactadosPorActividad)
        Me.ResumidoActividad.Location = New System.Drawing.Point(4, 22)
        Me.ResumidoActividad.Name = "ResumidoActividad"
        Me.ResumidoActividad.Padding = New System.Windows.Forms.Padding(3)
        Me.ResumidoActividad.Size = New System.Drawing.Size(688, 492)
        Me.ResumidoActividad.TabIndex = 1
        Me.ResumidoActividad.Text = "Resumido Por Actividad"
        Me.ResumidoActividad.UseVisualStyleBackColor = True
        '
        'grid_PactadosPorActividad
        '
        Me.grid_PactadosPorActividad.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_PactadosPorActividad.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7})
        Me.grid_PactadosPorActividad.Location = New System.Drawing.Point(6, 6)
        Me.grid_PactadosPorActividad.Name = "grid_PactadosPorActividad"
        Me.grid_PactadosPorActividad.RowHeadersWidth = 51
        Me.grid_PactadosPorActividad.Size = New System.Drawing.Size(678, 255)
        Me.grid_PactadosPorActividad.TabIndex = 37
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn2.HeaderText = "ACTIVIDAD"
        Me.DataGridViewTextBoxColumn2.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 330
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn6.HeaderText = "HORAS"
        Me.DataGridViewTextBoxColumn6.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 60
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn7.HeaderText = "IMPORTE"
        Me.DataGridViewTextBoxColumn7.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Width = 60
        '
        'ResumidoDía
        '
        Me.ResumidoDía.Controls.Add(Me.Grid_PactadosDia)
        Me.ResumidoDía.Location = New System.Drawing.Point(4, 22)
        Me.ResumidoDía.Margin = New System.Windows.Forms.Padding(2)
        Me.ResumidoDía.Name = "ResumidoDía"
        Me.ResumidoDía.Size = New System.Drawing.Size(688, 492)
        Me.ResumidoDía.TabIndex = 2
        Me.ResumidoDía.Text = "Resumido por día"
        Me.ResumidoDía.UseVisualStyleBackColor = True
        '
        'Grid_PactadosDia
        '
        Me.Grid_PactadosDia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid_PactadosDia.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10})
        Me.Grid_PactadosDia.Location = New System.Drawing.Point(10, 3)
        Me.Grid_PactadosDia.Name = "Grid_PactadosDia"
        Me.Grid_PactadosDia.RowHeadersWidth = 51
        Me.Grid_PactadosDia.Size = New System.Drawing.Size(474, 465)
        Me.Grid_PactadosDia.TabIndex = 37
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "FECHA"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 125
        '
        'DataGridViewTextBoxColumn9
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn9.HeaderText = "HORAS"
        Me.DataGridViewTextBoxColumn9.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        '
        'DataGridViewTextBoxColumn10
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn10.HeaderText = "IMPORTE"
        Me.DataGridViewTextBoxColumn10.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Width = 150
        '
        'DetallePactadosPT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(881, 538)
        Me.Controls.Add(Me.TabDetallado)
        Me.Name = "DetallePactadosPT"
        Me.Text = "Detalle horas"
        Me.TabDetallado.ResumeLayout(False)
        Me.Detallado.ResumeLayout(False)
        CType(Me.grid_PreciosPactados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumidoActividad.ResumeLayout(False)
        CType(Me.grid_PactadosPorActividad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumidoDía.ResumeLayout(False)
        CType(Me.Grid_PactadosDia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabDetallado As TabControl
    Friend WithEvents Detallado As TabPage
    Friend WithEvents grid_PreciosPactados As DataGridView
    Friend WithEvents FECHA As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents ResumidoActividad As TabPage
    Friend WithEvents grid_PactadosPorActividad As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents ResumidoDía As TabPage
    Friend WithEvents Grid_PactadosDia As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As DataGridViewTextBoxColumn
End Class
