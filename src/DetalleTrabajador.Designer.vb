<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class DetalleTrabajador
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Grid_Datos = New System.Windows.Forms.DataGridView()
        Me.CENTRO_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CODIGO_PRODUCTOR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CENTRO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FECHAINICIO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FECHAFIN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HORAS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HORAS_EXTRA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VALIDADO = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.FECHA_VALIDACION = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.USUARIO_VALIDACION = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VALIDADO_ANT = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.cmd_Grabar = New System.Windows.Forms.Button()
        CType(Me.Grid_Datos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grid_Datos
        '
        Me.Grid_Datos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid_Datos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CENTRO_ID, Me.CODIGO_PRODUCTOR, Me.CENTRO, Me.FECHAINICIO, Me.FECHAFIN, Me.HORAS, Me.HORAS_EXTRA, Me.VALIDADO, Me.FECHA_VALIDACION, Me.USUARIO_VALIDACION, Me.VALIDADO_ANT})
        Me.Grid_Datos.Location = New System.Drawing.Point(12, 12)
        Me.Grid_Datos.Name = "Grid_Datos"
        Me.Grid_Datos.Size = New System.Drawing.Size(1141, 324)
        Me.Grid_Datos.TabIndex = 23
        '
        'CENTRO_ID
        '
        Me.CENTRO_ID.HeaderText = "CENTRO_ID"
        Me.CENTRO_ID.Name = "CENTRO_ID"
        Me.CENTRO_ID.ReadOnly = True
        Me.CENTRO_ID.Visible = False
        '
        'CODIGO_PRODUCTOR
        '
        Me.CODIGO_PRODUCTOR.HeaderText = "CODIGO_PRODUCTOR"
        Me.CODIGO_PRODUCTOR.Name = "CODIGO_PRODUCTOR"
        Me.CODIGO_PRODUCTOR.ReadOnly = True
        Me.CODIGO_PRODUCTOR.Visible = False
        '
        'CENTRO
        '
        Me.CENTRO.HeaderText = "CENTRO"
        Me.CENTRO.Name = "CENTRO"
        Me.CENTRO.Width = 325
        '
        'FECHAINICIO
        '
        Me.FECHAINICIO.HeaderText = "FECHAINICIO"
        Me.FECHAINICIO.Name = "FECHAINICIO"
        '
        'FECHAFIN
        '
        Me.FECHAFIN.HeaderText = "FECHAFIN"
        Me.FECHAFIN.Name = "FECHAFIN"
        '
        'HORAS
        '
        Me.HORAS.HeaderText = "HORAS"
        Me.HORAS.Name = "HORAS"
        '
        'HORAS_EXTRA
        '
        Me.HORAS_EXTRA.HeaderText = "HORAS_EXTRA"
        Me.HORAS_EXTRA.Name = "HORAS_EXTRA"
        Me.HORAS_EXTRA.Visible = False
        '
        'VALIDADO
        '
        Me.VALIDADO.HeaderText = "VALIDADO"
        Me.VALIDADO.Name = "VALIDADO"
        Me.VALIDADO.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.VALIDADO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'FECHA_VALIDACION
        '
        Me.FECHA_VALIDACION.HeaderText = "FECHA VALIDACION"
        Me.FECHA_VALIDACION.Name = "FECHA_VALIDACION"
        Me.FECHA_VALIDACION.ReadOnly = True
        Me.FECHA_VALIDACION.Width = 150
        '
        'USUARIO_VALIDACION
        '
        Me.USUARIO_VALIDACION.HeaderText = "USUARIO"
        Me.USUARIO_VALIDACION.Name = "USUARIO_VALIDACION"
        Me.USUARIO_VALIDACION.ReadOnly = True
        Me.USUARIO_VALIDACION.Width = 200
        '
        'VALIDADO_ANT
        '
        Me.VALIDADO_ANT.HeaderText = "VALIDADO_ANT"
        Me.VALIDADO_ANT.Name = "VALIDADO_ANT"
        Me.VALIDADO_ANT.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.VALIDADO_ANT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.VALIDADO_ANT.Visible = False
        '
        'cmd_Grabar
        '
        Me.cmd_Grabar.Location = New System.Drawing.Point(1070, 342)
        Me.cmd_Grabar.Name = "cmd_Grabar"
        Me.cmd_Grabar.Size = New System.Drawing.Size(75, 46)
        Me.cmd_Grabar.TabIndex = 24
        Me.cmd_Grabar.Text = "Grabar"
        Me.cmd_Grabar.UseVisualStyleBackColor = True
        '
        'DetalleTrabajador
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1157, 399)
        Me.Controls.Add(Me.cmd_Grabar)
        Me.Controls.Add(Me.Grid_Datos)
        Me.Name = "DetalleTrabajador"
        Me.Text = "DetalleTrabajador"
        CType(Me.Grid_Datos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Grid_Datos As DataGridView
    Friend WithEvents CENTRO_ID As DataGridViewTextBoxColumn
    Friend WithEvents CODIGO_PRODUCTOR As DataGridViewTextBoxColumn
    Friend WithEvents CENTRO As DataGridViewTextBoxColumn
    Friend WithEvents FECHAINICIO As DataGridViewTextBoxColumn
    Friend WithEvents FECHAFIN As DataGridViewTextBoxColumn
    Friend WithEvents HORAS As DataGridViewTextBoxColumn
    Friend WithEvents HORAS_EXTRA As DataGridViewTextBoxColumn
    Friend WithEvents VALIDADO As DataGridViewCheckBoxColumn
    Friend WithEvents FECHA_VALIDACION As DataGridViewTextBoxColumn
    Friend WithEvents USUARIO_VALIDACION As DataGridViewTextBoxColumn
    Friend WithEvents VALIDADO_ANT As DataGridViewCheckBoxColumn
    Friend WithEvents cmd_Grabar As Button
End Class
