<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TrabajadoresPT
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
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TrabajadoresPT))
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.HorasExtra_boton = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbo_Anho = New System.Windows.Forms.ComboBox()
        Me.cbo_Grupo = New System.Windows.Forms.ComboBox()
        Me.cmd_Vacaciones = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPreciosPactados = New System.Windows.Forms.TabPage()
        Me.cmd_HorarioSemanal = New System.Windows.Forms.Button()
        Me.cmd_PlusAlimentacion = New System.Windows.Forms.Button()
        Me.cmd_DetallePrecioPactado = New System.Windows.Forms.Button()
        Me.grid_PreciosPactados = New System.Windows.Forms.DataGridView()
        Me.CODIGO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TRABAJADOR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FECALTA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FECBAJA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HORAS_MES = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.H_CONTRATO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VENCIMENTO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BONUS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.H_COMISIONES = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COMISOES = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NUMPROPUESTA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabHExtraNocturnidad = New System.Windows.Forms.TabPage()
        Me.Grid_Extra = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CENTRO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HORAS_EXTRA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IMP_EXTRA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabHNocturnidad = New System.Windows.Forms.TabPage()
        Me.cmd_VerDetalleHNocturnidad = New System.Windows.Forms.Button()
        Me.Grid_Nocturnidad = New System.Windows.Forms.DataGridView()
        Me.CODIGOTRABAJADOR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IMP_UNITARIO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HORAS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IMP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.H_Festivos = New System.Windows.Forms.TabPage()
        Me.cmd_DetalleFestivos = New System.Windows.Forms.Button()
        Me.gridFestivos = New System.Windows.Forms.DataGridView()
        Me.Ausencias = New System.Windows.Forms.TabPage()
        Me.cmd_DetalleAusencias = New System.Windows.Forms.Button()
        Me.gridAusencias = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HORAS_AUSENCIA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IMPORTE_AUSENCIA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.sg_GastosDesplazamiento = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOTAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PEAJE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DIETA_COMPLETA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TAXI_BUS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PARKING = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COMBUSTIBLE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmd_ExportarExcel = New System.Windows.Forms.Button()
        Me.cmd_ActualizardeGestor = New System.Windows.Forms.Button()
        Me.version = New System.Windows.Forms.Label()
        Me.cbo_Mes = New System.Windows.Forms.ComboBox()
        Me.cmd_Enviar = New System.Windows.Forms.Button()
        Me.cmd_Actualizar = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbo_Instalacion = New System.Windows.Forms.ComboBox()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FECHA1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HORAS_FESTIVO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IMPORTE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabControl1.SuspendLayout()
        Me.TabPreciosPactados.SuspendLayout()
        CType(Me.grid_PreciosPactados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabHExtraNocturnidad.SuspendLayout()
        CType(Me.Grid_Extra, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabHNocturnidad.SuspendLayout()
        CType(Me.Grid_Nocturnidad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.H_Festivos.SuspendLayout()
        CType(Me.gridFestivos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Ausencias.SuspendLayout()
        CType(Me.gridAusencias, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.sg_GastosDesplazamiento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'HorasExtra_boton
        '
        Me.HorasExtra_boton.Location = New System.Drawing.Point(1115, 429)
        Me.HorasExtra_boton.Name = "HorasExtra_boton"
        Me.HorasExtra_boton.Size = New System.Drawing.Size(94, 36)
        Me.HorasExtra_boton.TabIndex = 58
        Me.HorasExtra_boton.Text = "Horas Extra"
        Me.HorasExtra_boton.UseVisualStyleBackColor = True
        Me.HorasExtra_boton.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(333, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 57
        Me.Label2.Text = "Ano:"
        '
        'cbo_Anho
        '
        Me.cbo_Anho.FormattingEnabled = True
        Me.cbo_Anho.Location = New System.Drawing.Point(369, 39)
        Me.cbo_Anho.Name = "cbo_Anho"
        Me.cbo_Anho.Size = New System.Drawing.Size(163, 21)
        Me.cbo_Anho.TabIndex = 56
        '
        'cbo_Grupo
        '
        Me.cbo_Grupo.FormattingEnabled = True
        Me.cbo_Grupo.Location = New System.Drawing.Point(844, 45)
        Me.cbo_Grupo.Name = "cbo_Grupo"
        Me.cbo_Grupo.Size = New System.Drawing.Size(192, 21)
        Me.cbo_Grupo.TabIndex = 55
        '
        'cmd_Vacaciones
        '
        Me.cmd_Vacaciones.Location = New System.Drawing.Point(1113, 471)
        Me.cmd_Vacaciones.Name = "cmd_Vacaciones"
        Me.cmd_Vacaciones.Size = New System.Drawing.Size(94, 36)
        Me.cmd_Vacaciones.TabIndex = 54
        Me.cmd_Vacaciones.Text = "Vacaciones"
        Me.cmd_Vacaciones.UseVisualStyleBackColor = True
        Me.cmd_Vacaciones.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPreciosPactados)
        Me.TabControl1.Controls.Add(Me.TabHExtraNocturnidad)
        Me.TabControl1.Controls.Add(Me.TabHNocturnidad)
        Me.TabControl1.Controls.Add(Me.H_Festivos)
        Me.TabControl1.Controls.Add(Me.Ausencias)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(8, 66)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1087, 568)
        Me.TabControl1.TabIndex = 53
        '
        'TabPreciosPactados
        '
        Me.TabPreciosPactados.Controls.Add(Me.cmd_PlusAlimentacion)
        Me.TabPreciosPactados.Controls.Add(Me.cmd_HorarioSemanal)
        Me.TabPreciosPactados.Controls.Add(Me.cmd_DetallePrecioPactado)
        Me.TabPreciosPactados.Controls.Add(Me.grid_PreciosPactados)
        Me.TabPreciosPactados.Location = New System.Drawing.Point(4, 22)
        Me.TabPreciosPactados.Name = "TabPreciosPactados"
        Me.TabPreciosPactados.Size = New System.Drawing.Size(1079, 542)
        Me.TabPreciosPactados.TabIndex = 2
        Me.TabPreciosPactados.Text = "Dados Rúbricas"
        Me.TabPreciosPactados.UseVisualStyleBackColor = True
        '
        'cmd_HorarioSemanal
        '
        Me.cmd_HorarioSemanal.Location = New System.Drawing.Point(1006, 76)
        Me.cmd_HorarioSemanal.Name = "cmd_HorarioSemanal"
        Me.cmd_HorarioSemanal.Size = New System.Drawing.Size(70, 46)
        Me.cmd_HorarioSemanal.TabIndex = 36
        Me.cmd_HorarioSemanal.Text = "Horario Semanal"
        Me.cmd_HorarioSemanal.UseVisualStyleBackColor = True
        '
        'cmd_PlusAlimentacion
        '
        Me.cmd_PlusAlimentacion.Location = New System.Drawing.Point(1006, 139)
        Me.cmd_PlusAlimentacion.Name = "cmd_PlusAlimentacion"
        Me.cmd_PlusAlimentacion.Size = New System.Drawing.Size(70, 46)
        Me.cmd_PlusAlimentacion.TabIndex = 37
        Me.cmd_PlusAlimentacion.Text = "Plus Alimentación"
        Me.cmd_PlusAlimentacion.UseVisualStyleBackColor = True
        '
        'cmd_DetallePrecioPactado
        '
        Me.cmd_DetallePrecioPactado.Location = New System.Drawing.Point(1006, 30)
        Me.cmd_DetallePrecioPactado.Name = "cmd_DetallePrecioPactado"
        Me.cmd_DetallePrecioPactado.Size = New System.Drawing.Size(70, 29)
        Me.cmd_DetallePrecioPactado.TabIndex = 35
        Me.cmd_DetallePrecioPactado.Text = "Ver Detalle"
        Me.cmd_DetallePrecioPactado.UseVisualStyleBackColor = True
        '
        'grid_PreciosPactados
        '
        Me.grid_PreciosPactados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_PreciosPactados.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CODIGO, Me.TRABAJADOR, Me.FECALTA, Me.FECBAJA, Me.HORAS_MES, Me.DataGridViewTextBoxColumn5, Me.H_CONTRATO, Me.VENCIMENTO, Me.BONUS, Me.H_COMISIONES, Me.COMISOES, Me.NUMPROPUESTA})
        Me.grid_PreciosPactados.Location = New System.Drawing.Point(3, 3)
        Me.grid_PreciosPactados.Name = "grid_PreciosPactados"
        Me.grid_PreciosPactados.Size = New System.Drawing.Size(997, 503)
        Me.grid_PreciosPactados.TabIndex = 34
        '
        'CODIGO
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.CODIGO.DefaultCellStyle = DataGridViewCellStyle1
        Me.CODIGO.HeaderText = "CODIGO"
        Me.CODIGO.Name = "CODIGO"
        '
        'TRABAJADOR
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.TRABAJADOR.DefaultCellStyle = DataGridViewCellStyle2
        Me.TRABAJADOR.HeaderText = "TRABAJADOR"
        Me.TRABAJADOR.Name = "TRABAJADOR"
        Me.TRABAJADOR.Width = 330
        '
        'FECALTA
        '
        Me.FECALTA.HeaderText = "FEC. ALTA"
        Me.FECALTA.Name = "FECALTA"
        '
        'FECBAJA
        '
        Me.FECBAJA.HeaderText = "FEC. BAJA"
        Me.FECBAJA.Name = "FECBAJA"
        '
        'HORAS_MES
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.HORAS_MES.DefaultCellStyle = DataGridViewCellStyle3
        Me.HORAS_MES.HeaderText = "HORAS"
        Me.HORAS_MES.Name = "HORAS_MES"
        Me.HORAS_MES.Width = 60
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn5.HeaderText = "IMPORTE"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 60
        '
        'H_CONTRATO
        '
        Me.H_CONTRATO.HeaderText = "H.CONTRATO"
        Me.H_CONTRATO.Name = "H_CONTRATO"
        '
        'VENCIMENTO
        '
        Me.VENCIMENTO.HeaderText = "VENCIMENTO"
        Me.VENCIMENTO.Name = "VENCIMENTO"
        '
        'BONUS
        '
        Me.BONUS.HeaderText = "BONUS"
        Me.BONUS.Name = "BONUS"
        '
        'H_COMISIONES
        '
        Me.H_COMISIONES.HeaderText = "H COMISSOES"
        Me.H_COMISIONES.Name = "H_COMISIONES"
        '
        'COMISOES
        '
        Me.COMISOES.HeaderText = "COMISSÕES"
        Me.COMISOES.Name = "COMISOES"
        '
        'NUMPROPUESTA
        '
        Me.NUMPROPUESTA.HeaderText = "Nº PROPUESTA"
        Me.NUMPROPUESTA.Name = "NUMPROPUESTA"
        '
        'TabHExtraNocturnidad
        '
        Me.TabHExtraNocturnidad.Controls.Add(Me.Grid_Extra)
        Me.TabHExtraNocturnidad.Location = New System.Drawing.Point(4, 22)
        Me.TabHExtraNocturnidad.Name = "TabHExtraNocturnidad"
        Me.TabHExtraNocturnidad.Padding = New System.Windows.Forms.Padding(3)
        Me.TabHExtraNocturnidad.Size = New System.Drawing.Size(1079, 542)
        Me.TabHExtraNocturnidad.TabIndex = 4
        Me.TabHExtraNocturnidad.Text = "Horas Extra"
        Me.TabHExtraNocturnidad.UseVisualStyleBackColor = True
        '
        'Grid_Extra
        '
        Me.Grid_Extra.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid_Extra.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn8, Me.CENTRO, Me.HORAS_EXTRA, Me.IMP_EXTRA})
        Me.Grid_Extra.Location = New System.Drawing.Point(3, 6)
        Me.Grid_Extra.Name = "Grid_Extra"
        Me.Grid_Extra.Size = New System.Drawing.Size(1070, 503)
        Me.Grid_Extra.TabIndex = 35
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn1.HeaderText = "CODIGO"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn8
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn8.HeaderText = "TRABAJADOR"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 330
        '
        'CENTRO
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.CENTRO.DefaultCellStyle = DataGridViewCellStyle7
        Me.CENTRO.HeaderText = "CENTRO"
        Me.CENTRO.Name = "CENTRO"
        Me.CENTRO.Width = 200
        '
        'HORAS_EXTRA
        '
        Me.HORAS_EXTRA.HeaderText = "H. EXTRA"
        Me.HORAS_EXTRA.Name = "HORAS_EXTRA"
        Me.HORAS_EXTRA.Width = 90
        '
        'IMP_EXTRA
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.IMP_EXTRA.DefaultCellStyle = DataGridViewCellStyle8
        Me.IMP_EXTRA.HeaderText = "IMP. EXTRA"
        Me.IMP_EXTRA.Name = "IMP_EXTRA"
        Me.IMP_EXTRA.Width = 95
        '
        'TabHNocturnidad
        '
        Me.TabHNocturnidad.Controls.Add(Me.cmd_VerDetalleHNocturnidad)
        Me.TabHNocturnidad.Controls.Add(Me.Grid_Nocturnidad)
        Me.TabHNocturnidad.Location = New System.Drawing.Point(4, 22)
        Me.TabHNocturnidad.Name = "TabHNocturnidad"
        Me.TabHNocturnidad.Padding = New System.Windows.Forms.Padding(3)
        Me.TabHNocturnidad.Size = New System.Drawing.Size(1079, 542)
        Me.TabHNocturnidad.TabIndex = 5
        Me.TabHNocturnidad.Text = "Trabalho Noturno"
        Me.TabHNocturnidad.UseVisualStyleBackColor = True
        '
        'cmd_VerDetalleHNocturnidad
        '
        Me.cmd_VerDetalleHNocturnidad.Location = New System.Drawing.Point(846, 28)
        Me.cmd_VerDetalleHNocturnidad.Name = "cmd_VerDetalleHNocturnidad"
        Me.cmd_VerDetalleHNocturnidad.Size = New System.Drawing.Size(120, 39)
        Me.cmd_VerDetalleHNocturnidad.TabIndex = 37
        Me.cmd_VerDetalleHNocturnidad.Text = "Ver Detalle "
        Me.cmd_VerDetalleHNocturnidad.UseVisualStyleBackColor = True
        '
        'Grid_Nocturnidad
        '
        Me.Grid_Nocturnidad.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid_Nocturnidad.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CODIGOTRABAJADOR, Me.DataGridViewTextBoxColumn10, Me.IMP_UNITARIO, Me.HORAS, Me.IMP})
        Me.Grid_Nocturnidad.Location = New System.Drawing.Point(36, 17)
        Me.Grid_Nocturnidad.Name = "Grid_Nocturnidad"
        Me.Grid_Nocturnidad.Size = New System.Drawing.Size(763, 503)
        Me.Grid_Nocturnidad.TabIndex = 36
        '
        'CODIGOTRABAJADOR
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.CODIGOTRABAJADOR.DefaultCellStyle = DataGridViewCellStyle9
        Me.CODIGOTRABAJADOR.HeaderText = "CODIGO"
        Me.CODIGOTRABAJADOR.Name = "CODIGOTRABAJADOR"
        '
        'DataGridViewTextBoxColumn10
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn10.HeaderText = "TRABAJADOR"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Width = 330
        '
        'IMP_UNITARIO
        '
        Me.IMP_UNITARIO.HeaderText = "IMP.UNITARIO"
        Me.IMP_UNITARIO.Name = "IMP_UNITARIO"
        '
        'HORAS
        '
        Me.HORAS.HeaderText = "HORAS"
        Me.HORAS.Name = "HORAS"
        Me.HORAS.Width = 90
        '
        'IMP
        '
        Me.IMP.HeaderText = "IMPORTE"
        Me.IMP.Name = "IMP"
        '
        'H_Festivos
        '
        Me.H_Festivos.Controls.Add(Me.cmd_DetalleFestivos)
        Me.H_Festivos.Controls.Add(Me.gridFestivos)
        Me.H_Festivos.Location = New System.Drawing.Point(4, 22)
        Me.H_Festivos.Name = "H_Festivos"
        Me.H_Festivos.Padding = New System.Windows.Forms.Padding(3)
        Me.H_Festivos.Size = New System.Drawing.Size(1079, 542)
        Me.H_Festivos.TabIndex = 6
        Me.H_Festivos.Text = "H. Feriados"
        Me.H_Festivos.UseVisualStyleBackColor = True
        '
        'cmd_DetalleFestivos
        '
        Me.cmd_DetalleFestivos.Location = New System.Drawing.Point(998, 40)
        Me.cmd_DetalleFestivos.Name = "cmd_DetalleFestivos"
        Me.cmd_DetalleFestivos.Size = New System.Drawing.Size(75, 33)
        Me.cmd_DetalleFestivos.TabIndex = 38
        Me.cmd_DetalleFestivos.Text = "Detalle"
        Me.cmd_DetalleFestivos.UseVisualStyleBackColor = True
        '
        'gridFestivos
        '
        Me.gridFestivos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridFestivos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn13, Me.FECHA1, Me.HORAS_FESTIVO, Me.IMPORTE})
        Me.gridFestivos.Location = New System.Drawing.Point(6, 6)
        Me.gridFestivos.Name = "gridFestivos"
        Me.gridFestivos.Size = New System.Drawing.Size(985, 503)
        Me.gridFestivos.TabIndex = 37
        '
        'Ausencias
        '
        Me.Ausencias.Controls.Add(Me.cmd_DetalleAusencias)
        Me.Ausencias.Controls.Add(Me.gridAusencias)
        Me.Ausencias.Location = New System.Drawing.Point(4, 22)
        Me.Ausencias.Name = "Ausencias"
        Me.Ausencias.Size = New System.Drawing.Size(1079, 542)
        Me.Ausencias.TabIndex = 8
        Me.Ausencias.Text = "Falta injustificada"
        Me.Ausencias.UseVisualStyleBackColor = True
        '
        'cmd_DetalleAusencias
        '
        Me.cmd_DetalleAusencias.Location = New System.Drawing.Point(976, 17)
        Me.cmd_DetalleAusencias.Name = "cmd_DetalleAusencias"
        Me.cmd_DetalleAusencias.Size = New System.Drawing.Size(86, 29)
        Me.cmd_DetalleAusencias.TabIndex = 36
        Me.cmd_DetalleAusencias.Text = "Ver Detalle"
        Me.cmd_DetalleAusencias.UseVisualStyleBackColor = True
        '
        'gridAusencias
        '
        Me.gridAusencias.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridAusencias.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16, Me.HORAS_AUSENCIA, Me.IMPORTE_AUSENCIA})
        Me.gridAusencias.Location = New System.Drawing.Point(3, 0)
        Me.gridAusencias.Name = "gridAusencias"
        Me.gridAusencias.Size = New System.Drawing.Size(688, 503)
        Me.gridAusencias.TabIndex = 35
        '
        'DataGridViewTextBoxColumn15
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.DataGridViewTextBoxColumn15.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn15.HeaderText = "CODIGO"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        '
        'DataGridViewTextBoxColumn16
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.DataGridViewTextBoxColumn16.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn16.HeaderText = "TRABAJADOR"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.Width = 330
        '
        'HORAS_AUSENCIA
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.HORAS_AUSENCIA.DefaultCellStyle = DataGridViewCellStyle13
        Me.HORAS_AUSENCIA.HeaderText = "HORAS"
        Me.HORAS_AUSENCIA.Name = "HORAS_AUSENCIA"
        Me.HORAS_AUSENCIA.Width = 60
        '
        'IMPORTE_AUSENCIA
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.IMPORTE_AUSENCIA.DefaultCellStyle = DataGridViewCellStyle14
        Me.IMPORTE_AUSENCIA.HeaderText = "IMPORTE"
        Me.IMPORTE_AUSENCIA.Name = "IMPORTE_AUSENCIA"
        Me.IMPORTE_AUSENCIA.Width = 60
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.sg_GastosDesplazamiento)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1079, 542)
        Me.TabPage1.TabIndex = 9
        Me.TabPage1.Text = "Gto. Despl."
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'sg_GastosDesplazamiento
        '
        Me.sg_GastosDesplazamiento.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.sg_GastosDesplazamiento.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn6, Me.TOTAL, Me.DataGridViewTextBoxColumn7, Me.PEAJE, Me.DataGridViewTextBoxColumn19, Me.DIETA_COMPLETA, Me.TAXI_BUS, Me.PARKING, Me.COMBUSTIBLE})
        Me.sg_GastosDesplazamiento.Location = New System.Drawing.Point(0, 3)
        Me.sg_GastosDesplazamiento.Name = "sg_GastosDesplazamiento"
        Me.sg_GastosDesplazamiento.Size = New System.Drawing.Size(1068, 503)
        Me.sg_GastosDesplazamiento.TabIndex = 36
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewTextBoxColumn2.HeaderText = "CODIGO"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridViewTextBoxColumn6.HeaderText = "TRABAJADOR"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 330
        '
        'TOTAL
        '
        Me.TOTAL.HeaderText = "TOTAL"
        Me.TOTAL.Name = "TOTAL"
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTextBoxColumn7.HeaderText = "KM"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Width = 60
        '
        'PEAJE
        '
        Me.PEAJE.HeaderText = "PEAJE"
        Me.PEAJE.Name = "PEAJE"
        '
        'DataGridViewTextBoxColumn19
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.DataGridViewTextBoxColumn19.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn19.HeaderText = "MEDIA DIETA"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.Width = 60
        '
        'DIETA_COMPLETA
        '
        Me.DIETA_COMPLETA.HeaderText = "DIETA COMPLETA"
        Me.DIETA_COMPLETA.Name = "DIETA_COMPLETA"
        '
        'TAXI_BUS
        '
        Me.TAXI_BUS.HeaderText = "TAXI BUS"
        Me.TAXI_BUS.Name = "TAXI_BUS"
        '
        'PARKING
        '
        Me.PARKING.HeaderText = "PARKING"
        Me.PARKING.Name = "PARKING"
        '
        'COMBUSTIBLE
        '
        Me.COMBUSTIBLE.HeaderText = "COMBUSTIBLE"
        Me.COMBUSTIBLE.Name = "COMBUSTIBLE"
        '
        'cmd_ExportarExcel
        '
        Me.cmd_ExportarExcel.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmd_ExportarExcel.Location = New System.Drawing.Point(1130, 368)
        Me.cmd_ExportarExcel.Name = "cmd_ExportarExcel"
        Me.cmd_ExportarExcel.Size = New System.Drawing.Size(57, 55)
        Me.cmd_ExportarExcel.TabIndex = 36
        Me.cmd_ExportarExcel.Text = "Excel"
        Me.cmd_ExportarExcel.UseVisualStyleBackColor = True
        '
        'cmd_ActualizardeGestor
        '
        Me.cmd_ActualizardeGestor.Location = New System.Drawing.Point(1113, 522)
        Me.cmd_ActualizardeGestor.Name = "cmd_ActualizardeGestor"
        Me.cmd_ActualizardeGestor.Size = New System.Drawing.Size(97, 50)
        Me.cmd_ActualizardeGestor.TabIndex = 52
        Me.cmd_ActualizardeGestor.Text = "Actualizar Datos Gestor Horarios"
        Me.cmd_ActualizardeGestor.UseVisualStyleBackColor = True
        Me.cmd_ActualizardeGestor.Visible = False
        '
        'version
        '
        Me.version.AutoSize = True
        Me.version.Location = New System.Drawing.Point(1110, 600)
        Me.version.Name = "version"
        Me.version.Size = New System.Drawing.Size(48, 13)
        Me.version.TabIndex = 51
        Me.version.Text = "Version: "
        '
        'cbo_Mes
        '
        Me.cbo_Mes.FormattingEnabled = True
        Me.cbo_Mes.Location = New System.Drawing.Point(104, 39)
        Me.cbo_Mes.Name = "cbo_Mes"
        Me.cbo_Mes.Size = New System.Drawing.Size(163, 21)
        Me.cbo_Mes.TabIndex = 50
        '
        'cmd_Enviar
        '
        Me.cmd_Enviar.Image = CType(resources.GetObject("cmd_Enviar.Image"), System.Drawing.Image)
        Me.cmd_Enviar.Location = New System.Drawing.Point(1113, 140)
        Me.cmd_Enviar.Name = "cmd_Enviar"
        Me.cmd_Enviar.Size = New System.Drawing.Size(94, 41)
        Me.cmd_Enviar.TabIndex = 49
        Me.cmd_Enviar.Text = "Enviar"
        Me.cmd_Enviar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_Enviar.UseVisualStyleBackColor = True
        '
        'cmd_Actualizar
        '
        Me.cmd_Actualizar.Image = CType(resources.GetObject("cmd_Actualizar.Image"), System.Drawing.Image)
        Me.cmd_Actualizar.Location = New System.Drawing.Point(1113, 88)
        Me.cmd_Actualizar.Name = "cmd_Actualizar"
        Me.cmd_Actualizar.Size = New System.Drawing.Size(94, 46)
        Me.cmd_Actualizar.TabIndex = 48
        Me.cmd_Actualizar.Tag = "Actualizar Grid Datos"
        Me.cmd_Actualizar.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(63, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 13)
        Me.Label3.TabIndex = 47
        Me.Label3.Text = "Mês:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(39, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 13)
        Me.Label1.TabIndex = 46
        Me.Label1.Text = "Instalacion: "
        '
        'cbo_Instalacion
        '
        Me.cbo_Instalacion.FormattingEnabled = True
        Me.cbo_Instalacion.Location = New System.Drawing.Point(104, 12)
        Me.cbo_Instalacion.Name = "cbo_Instalacion"
        Me.cbo_Instalacion.Size = New System.Drawing.Size(450, 21)
        Me.cbo_Instalacion.TabIndex = 45
        '
        'DataGridViewTextBoxColumn11
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn11.HeaderText = "CODIGO"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        '
        'DataGridViewTextBoxColumn13
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn13.HeaderText = "TRABAJADOR"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.Width = 330
        '
        'FECHA1
        '
        Me.FECHA1.HeaderText = "FECHA"
        Me.FECHA1.Name = "FECHA1"
        '
        'HORAS_FESTIVO
        '
        Me.HORAS_FESTIVO.HeaderText = "HORAS FESTIVO"
        Me.HORAS_FESTIVO.Name = "HORAS_FESTIVO"
        Me.HORAS_FESTIVO.Width = 90
        '
        'IMPORTE
        '
        Me.IMPORTE.HeaderText = "IMPORTE"
        Me.IMPORTE.Name = "IMPORTE"
        '
        'TrabajadoresPT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1219, 646)
        Me.Controls.Add(Me.cmd_ExportarExcel)
        Me.Controls.Add(Me.HorasExtra_boton)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cbo_Anho)
        Me.Controls.Add(Me.cbo_Grupo)
        Me.Controls.Add(Me.cmd_Vacaciones)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cmd_ActualizardeGestor)
        Me.Controls.Add(Me.version)
        Me.Controls.Add(Me.cbo_Mes)
        Me.Controls.Add(Me.cmd_Enviar)
        Me.Controls.Add(Me.cmd_Actualizar)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cbo_Instalacion)
        Me.Name = "TrabajadoresPT"
        Me.Text = "Envío Unico PT"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPreciosPactados.ResumeLayout(False)
        CType(Me.grid_PreciosPactados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabHExtraNocturnidad.ResumeLayout(False)
        CType(Me.Grid_Extra, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabHNocturnidad.ResumeLayout(False)
        CType(Me.Grid_Nocturnidad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.H_Festivos.ResumeLayout(False)
        CType(Me.gridFestivos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Ausencias.ResumeLayout(False)
        CType(Me.gridAusencias, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        CType(Me.sg_GastosDesplazamiento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents HorasExtra_boton As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents cbo_Anho As ComboBox
    Friend WithEvents cbo_Grupo As ComboBox
    Friend WithEvents cmd_Vacaciones As Button
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPreciosPactados As TabPage
    Friend WithEvents cmd_DetallePrecioPactado As Button
    Friend WithEvents grid_PreciosPactados As DataGridView
    Friend WithEvents TabHExtraNocturnidad As TabPage
    Friend WithEvents Grid_Extra As DataGridView
    Friend WithEvents TabHNocturnidad As TabPage
    Friend WithEvents cmd_VerDetalleHNocturnidad As Button
    Friend WithEvents Grid_Nocturnidad As DataGridView
    Friend WithEvents H_Festivos As TabPage
    Friend WithEvents gridFestivos As DataGridView
    Friend WithEvents cmd_ActualizardeGestor As Button
    Friend WithEvents version As Label
    Friend WithEvents cbo_Mes As ComboBox
    Friend WithEvents cmd_Enviar As Button
    Friend WithEvents cmd_Actualizar As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents cbo_Instalacion As ComboBox
    Friend WithEvents cmd_DetalleFestivos As Button
    Friend WithEvents Ausencias As TabPage
    Friend WithEvents cmd_DetalleAusencias As Button
    Friend WithEvents gridAusencias As DataGridView
    Friend WithEvents cmd_ExportarExcel As Button
    Friend WithEvents cmd_HorarioSemanal As Button
    Friend WithEvents cmd_PlusAlimentacion As Button
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents sg_GastosDesplazamiento As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TOTAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PEAJE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DIETA_COMPLETA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TAXI_BUS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PARKING As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COMBUSTIBLE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CODIGOTRABAJADOR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IMP_UNITARIO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HORAS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IMP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HORAS_AUSENCIA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IMPORTE_AUSENCIA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CENTRO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HORAS_EXTRA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IMP_EXTRA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CODIGO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TRABAJADOR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FECALTA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FECBAJA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HORAS_MES As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents H_CONTRATO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VENCIMENTO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BONUS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents H_COMISIONES As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COMISOES As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NUMPROPUESTA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FECHA1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HORAS_FESTIVO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IMPORTE As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
