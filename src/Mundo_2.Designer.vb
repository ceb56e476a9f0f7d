Partial Class Mundo_2
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tmrCheca = New System.Windows.Forms.Timer(Me.components)
        Me.cmdJugar = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.DataGridView3 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView4 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView6 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView5 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chkMaximizer1 = New System.Windows.Forms.CheckBox()
        Me.lblRotulo1 = New System.Windows.Forms.Label()
        Me.txtGrado1 = New System.Windows.Forms.TextBox()
        Me.hsbGrado1 = New System.Windows.Forms.HScrollBar()
        Me.lblSigno1 = New System.Windows.Forms.Label()
        Me.txtEgo1 = New System.Windows.Forms.TextBox()
        Me.txtFx1 = New System.Windows.Forms.TextBox()
        Me.txtEquity1 = New System.Windows.Forms.TextBox()
        Me.txtAlter1 = New System.Windows.Forms.TextBox()
        Me.hsbEgo1 = New System.Windows.Forms.HScrollBar()
        Me.hsbAlter1 = New System.Windows.Forms.HScrollBar()
        Me.chkMaximizer2 = New System.Windows.Forms.CheckBox()
        Me.lblRotulo2 = New System.Windows.Forms.Label()
        Me.txtGrado2 = New System.Windows.Forms.TextBox()
        Me.hsbGrado2 = New System.Windows.Forms.HScrollBar()
        Me.lblSigno2 = New System.Windows.Forms.Label()
        Me.txtEgo2 = New System.Windows.Forms.TextBox()
        Me.txtFx2 = New System.Windows.Forms.TextBox()
        Me.txtEquity2 = New System.Windows.Forms.TextBox()
        Me.txtAlter2 = New System.Windows.Forms.TextBox()
        Me.hsbEgo2 = New System.Windows.Forms.HScrollBar()
        Me.hsbAlter2 = New System.Windows.Forms.HScrollBar()
        Me.cmdEditorEstrategias = New System.Windows.Forms.Button()
        Me.DataGridView7 = New System.Windows.Forms.DataGridView()
        Me.cmdEstrategias = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton03 = New System.Windows.Forms.RadioButton()
        Me.RadioButton02 = New System.Windows.Forms.RadioButton()
        Me.RadioButton01 = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButton08 = New System.Windows.Forms.RadioButton()
        Me.RadioButton07 = New System.Windows.Forms.RadioButton()
        Me.RadioButton06 = New System.Windows.Forms.RadioButton()
        Me.RadioButton05 = New System.Windows.Forms.RadioButton()
        Me.RadioButton04 = New System.Windows.Forms.RadioButton()
        Me.lblConsumo = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtReplicExp = New System.Windows.Forms.TextBox()
        Me.chkDivideJugadas = New System.Windows.Forms.CheckBox()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.RadioButton09 = New System.Windows.Forms.RadioButton()
        Me.hsbIteraciones = New System.Windows.Forms.HScrollBar()
        Me.hsbMaxJugadas = New System.Windows.Forms.HScrollBar()
        Me.lblIteraciones = New System.Windows.Forms.Label()
        Me.lblMaxJugadas = New System.Windows.Forms.Label()
        Me.cmdNuevoMundo = New System.Windows.Forms.Button()
        Me.lblDebug = New System.Windows.Forms.Label()
        Me.chkMutaciones = New System.Windows.Forms.CheckBox()
        Me.hsbMutaciones = New System.Windows.Forms.HScrollBar()
        Me.lblFlechaLarga1 = New System.Windows.Forms.Label()
        Me.lblFlechaLarga2 = New System.Windows.Forms.Label()
        Me.lblCoopGlobal = New System.Windows.Forms.Label()
        Me.hsbStepX = New System.Windows.Forms.HScrollBar()
        Me.vsbStepY = New System.Windows.Forms.VScrollBar()
        Me.lblStepXY = New System.Windows.Forms.Label()
        Me.lblTiempo = New System.Windows.Forms.Label()
        Me.chkInfoCompleta = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.RadioButton13 = New System.Windows.Forms.RadioButton()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.chkCopiarCasta0 = New System.Windows.Forms.CheckBox()
        Me.chkCopiarCasta1 = New System.Windows.Forms.CheckBox()
        Me.chkCopiarCasta2 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkCopiarCastaPadres = New System.Windows.Forms.CheckBox()
        Me.cmdChart = New System.Windows.Forms.Button()
        Me.chkPayOffDominant = New System.Windows.Forms.CheckBox()
        Me.lblGeneracion = New System.Windows.Forms.Label()
        Me.chkRandomize = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblRotulo5 = New System.Windows.Forms.Label()
        Me.DataGridView8 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblRotulo7 = New System.Windows.Forms.Label()
        Me.chkRacismo = New System.Windows.Forms.CheckBox()
        Me.DataGridView9 = New System.Windows.Forms.DataGridView()
        Me.chkMultiPor = New System.Windows.Forms.CheckBox()
        Me.lblMinimoVivir = New System.Windows.Forms.Label()
        Me.hsbMinimoVivir = New System.Windows.Forms.HScrollBar()
        Me.lblCadaX = New System.Windows.Forms.Label()
        Me.hsbCadaX = New System.Windows.Forms.HScrollBar()
        Me.lblMinimoReproducir = New System.Windows.Forms.Label()
        Me.hsbMinimoReproducir = New System.Windows.Forms.HScrollBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.chkRacismoR = New System.Windows.Forms.CheckBox()
        Me.chkRacismoG = New System.Windows.Forms.CheckBox()
        Me.chkRacismoB = New System.Windows.Forms.CheckBox()
        Me.chkMutacionLimitada = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkTrembling = New System.Windows.Forms.CheckBox()
        Me.chkAzarMirando = New System.Windows.Forms.CheckBox()
        Me.cmdSaveWorldSettings = New System.Windows.Forms.Button()
        Me.cmdLoadWorldSettings = New System.Windows.Forms.Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DataGridView8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tmrCheca
        '
        Me.tmrCheca.Interval = 40
        '
        'cmdJugar
        '
        Me.cmdJugar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdJugar.Location = New System.Drawing.Point(927, 205)
        Me.cmdJugar.Name = "cmdJugar"
        Me.cmdJugar.Size = New System.Drawing.Size(53, 31)
        Me.cmdJugar.TabIndex = 0
        Me.cmdJugar.Text = ">"
        Me.cmdJugar.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.ColumnHeadersVisible = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.Location = New System.Drawing.Point(543, 255)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(2)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.Size = New System.Drawing.Size(750, 340)
        Me.DataGridView1.TabIndex = 1
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.AllowUserToResizeColumns = False
        Me.DataGridView2.AllowUserToResizeRows = False
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.ColumnHeadersVisible = False
        Me.DataGridView2.GridColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.DataGridView2.Location = New System.Drawing.Point(546, 12)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        Me.DataGridView2.RowHeadersVisible = False
        Me.DataGridView2.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.Size = New System.Drawing.Size(170, 198)
        Me.DataGridView2.TabIndex = 2
        '
        'DataGridView3
        '
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AllowUserToDeleteRows = False
        Me.DataGridView3.AllowUserToResizeColumns = False
        Me.DataGridView3.AllowUserToResizeRows = False
        Me.DataGridView3.ColumnHeadersHeight = 20
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1})
        Me.DataGridView3.EnableHeadersVisualStyles = False
        Me.DataGridView3.Location = New System.Drawing.Point(6, 93)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.ReadOnly = True
        Me.DataGridView3.RowHeadersVisible = False
        Me.DataGridView3.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridView3.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView3.Size = New System.Drawing.Size(526, 240)
        Me.DataGridView3.TabIndex = 4
        '
        'Column1
        '
        Me.Column1.HeaderText = "Column1"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridView4
        '
        Me.DataGridView4.AllowUserToAddRows = False
        Me.DataGridView4.AllowUserToDeleteRows = False
        Me.DataGridView4.AllowUserToResizeColumns = False
        Me.DataGridView4.AllowUserToResizeRows = False
        Me.DataGridView4.ColumnHeadersHeight = 20
        Me.DataGridView4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView4.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1})
        Me.DataGridView4.EnableHeadersVisualStyles = False
        Me.DataGridView4.Location = New System.Drawing.Point(6, 72)
        Me.DataGridView4.Name = "DataGridView4"
        Me.DataGridView4.ReadOnly = True
        Me.DataGridView4.RowHeadersVisible = False
        Me.DataGridView4.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView4.Size = New System.Drawing.Size(526, 22)
        Me.DataGridView4.TabIndex = 6
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Column1"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridView6
        '
        Me.DataGridView6.AllowUserToAddRows = False
        Me.DataGridView6.AllowUserToDeleteRows = False
        Me.DataGridView6.AllowUserToResizeColumns = False
        Me.DataGridView6.AllowUserToResizeRows = False
        Me.DataGridView6.ColumnHeadersHeight = 20
        Me.DataGridView6.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView6.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2})
        Me.DataGridView6.EnableHeadersVisualStyles = False
        Me.DataGridView6.Location = New System.Drawing.Point(6, 387)
        Me.DataGridView6.Name = "DataGridView6"
        Me.DataGridView6.ReadOnly = True
        Me.DataGridView6.RowHeadersVisible = False
        Me.DataGridView6.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridView6.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView6.Size = New System.Drawing.Size(526, 22)
        Me.DataGridView6.TabIndex = 8
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Column1"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridView5
        '
        Me.DataGridView5.AllowUserToAddRows = False
        Me.DataGridView5.AllowUserToDeleteRows = False
        Me.DataGridView5.AllowUserToResizeColumns = False
        Me.DataGridView5.AllowUserToResizeRows = False
        Me.DataGridView5.ColumnHeadersHeight = 20
        Me.DataGridView5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView5.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3})
        Me.DataGridView5.EnableHeadersVisualStyles = False
        Me.DataGridView5.Location = New System.Drawing.Point(6, 408)
        Me.DataGridView5.Name = "DataGridView5"
        Me.DataGridView5.ReadOnly = True
        Me.DataGridView5.RowHeadersVisible = False
        Me.DataGridView5.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridView5.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView5.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView5.Size = New System.Drawing.Size(526, 240)
        Me.DataGridView5.TabIndex = 7
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Column1"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'chkMaximizer1
        '
        Me.chkMaximizer1.AutoSize = True
        Me.chkMaximizer1.Location = New System.Drawing.Point(167, 49)
        Me.chkMaximizer1.Name = "chkMaximizer1"
        Me.chkMaximizer1.Size = New System.Drawing.Size(49, 17)
        Me.chkMaximizer1.TabIndex = 213
        Me.chkMaximizer1.Text = "Max."
        Me.chkMaximizer1.UseVisualStyleBackColor = True
        '
        'lblRotulo1
        '
        Me.lblRotulo1.AutoSize = True
        Me.lblRotulo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRotulo1.Location = New System.Drawing.Point(214, 28)
        Me.lblRotulo1.Name = "lblRotulo1"
        Me.lblRotulo1.Size = New System.Drawing.Size(319, 13)
        Me.lblRotulo1.TabIndex = 212
        Me.lblRotulo1.Text = "   ID      Ideal Aim             Ego            Alter       Equity"
        Me.lblRotulo1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtGrado1
        '
        Me.txtGrado1.Enabled = False
        Me.txtGrado1.Location = New System.Drawing.Point(272, 46)
        Me.txtGrado1.Name = "txtGrado1"
        Me.txtGrado1.Size = New System.Drawing.Size(36, 20)
        Me.txtGrado1.TabIndex = 210
        Me.txtGrado1.Text = "1"
        Me.txtGrado1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'hsbGrado1
        '
        Me.hsbGrado1.CausesValidation = False
        Me.hsbGrado1.Enabled = False
        Me.hsbGrado1.Location = New System.Drawing.Point(256, 46)
        Me.hsbGrado1.Maximum = 109
        Me.hsbGrado1.Name = "hsbGrado1"
        Me.hsbGrado1.Size = New System.Drawing.Size(69, 20)
        Me.hsbGrado1.SmallChange = 10
        Me.hsbGrado1.TabIndex = 211
        Me.hsbGrado1.Value = 100
        '
        'lblSigno1
        '
        Me.lblSigno1.AutoSize = True
        Me.lblSigno1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSigno1.Location = New System.Drawing.Point(334, 48)
        Me.lblSigno1.Name = "lblSigno1"
        Me.lblSigno1.Size = New System.Drawing.Size(16, 16)
        Me.lblSigno1.TabIndex = 209
        Me.lblSigno1.Text = "+"
        Me.lblSigno1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtEgo1
        '
        Me.txtEgo1.Location = New System.Drawing.Point(366, 46)
        Me.txtEgo1.Name = "txtEgo1"
        Me.txtEgo1.Size = New System.Drawing.Size(36, 20)
        Me.txtEgo1.TabIndex = 204
        Me.txtEgo1.Text = "1"
        Me.txtEgo1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFx1
        '
        Me.txtFx1.Location = New System.Drawing.Point(216, 46)
        Me.txtFx1.Name = "txtFx1"
        Me.txtFx1.Size = New System.Drawing.Size(36, 20)
        Me.txtFx1.TabIndex = 203
        Me.txtFx1.Text = "231"
        Me.txtFx1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtEquity1
        '
        Me.txtEquity1.Location = New System.Drawing.Point(495, 46)
        Me.txtEquity1.Name = "txtEquity1"
        Me.txtEquity1.Size = New System.Drawing.Size(36, 20)
        Me.txtEquity1.TabIndex = 207
        Me.txtEquity1.Text = "0"
        Me.txtEquity1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtAlter1
        '
        Me.txtAlter1.Location = New System.Drawing.Point(438, 46)
        Me.txtAlter1.Name = "txtAlter1"
        Me.txtAlter1.Size = New System.Drawing.Size(36, 20)
        Me.txtAlter1.TabIndex = 206
        Me.txtAlter1.Text = "0"
        Me.txtAlter1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'hsbEgo1
        '
        Me.hsbEgo1.CausesValidation = False
        Me.hsbEgo1.Location = New System.Drawing.Point(350, 46)
        Me.hsbEgo1.Maximum = 109
        Me.hsbEgo1.Name = "hsbEgo1"
        Me.hsbEgo1.Size = New System.Drawing.Size(69, 20)
        Me.hsbEgo1.SmallChange = 5
        Me.hsbEgo1.TabIndex = 205
        Me.hsbEgo1.Value = 100
        '
        'hsbAlter1
        '
        Me.hsbAlter1.Location = New System.Drawing.Point(421, 46)
        Me.hsbAlter1.Maximum = 109
        Me.hsbAlter1.Name = "hsbAlter1"
        Me.hsbAlter1.Size = New System.Drawing.Size(69, 20)
        Me.hsbAlter1.SmallChange = 5
        Me.hsbAlter1.TabIndex = 208
        '
        'chkMaximizer2
        '
        Me.chkMaximizer2.AutoSize = True
        Me.chkMaximizer2.Enabled = False
        Me.chkMaximizer2.Location = New System.Drawing.Point(168, 364)
        Me.chkMaximizer2.Name = "chkMaximizer2"
        Me.chkMaximizer2.Size = New System.Drawing.Size(49, 17)
        Me.chkMaximizer2.TabIndex = 224
        Me.chkMaximizer2.Text = "Max."
        Me.chkMaximizer2.UseVisualStyleBackColor = True
        '
        'lblRotulo2
        '
        Me.lblRotulo2.AutoSize = True
        Me.lblRotulo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRotulo2.Location = New System.Drawing.Point(215, 343)
        Me.lblRotulo2.Name = "lblRotulo2"
        Me.lblRotulo2.Size = New System.Drawing.Size(319, 13)
        Me.lblRotulo2.TabIndex = 223
        Me.lblRotulo2.Text = "   ID      Ideal Aim             Ego            Alter       Equity"
        Me.lblRotulo2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtGrado2
        '
        Me.txtGrado2.Enabled = False
        Me.txtGrado2.Location = New System.Drawing.Point(273, 361)
        Me.txtGrado2.Name = "txtGrado2"
        Me.txtGrado2.Size = New System.Drawing.Size(36, 20)
        Me.txtGrado2.TabIndex = 221
        Me.txtGrado2.Text = "1"
        Me.txtGrado2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'hsbGrado2
        '
        Me.hsbGrado2.CausesValidation = False
        Me.hsbGrado2.Enabled = False
        Me.hsbGrado2.Location = New System.Drawing.Point(257, 361)
        Me.hsbGrado2.Maximum = 109
        Me.hsbGrado2.Name = "hsbGrado2"
        Me.hsbGrado2.Size = New System.Drawing.Size(69, 20)
        Me.hsbGrado2.SmallChange = 10
        Me.hsbGrado2.TabIndex = 222
        Me.hsbGrado2.Value = 100
        '
        'lblSigno2
        '
        Me.lblSigno2.AutoSize = True
        Me.lblSigno2.Enabled = False
        Me.lblSigno2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSigno2.Location = New System.Drawing.Point(335, 363)
        Me.lblSigno2.Name = "lblSigno2"
        Me.lblSigno2.Size = New System.Drawing.Size(16, 16)
        Me.lblSigno2.TabIndex = 220
        Me.lblSigno2.Text = "+"
        Me.lblSigno2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtEgo2
        '
        Me.txtEgo2.Enabled = False
        Me.txtEgo2.Location = New System.Drawing.Point(367, 361)
        Me.txtEgo2.Name = "txtEgo2"
        Me.txtEgo2.Size = New System.Drawing.Size(36, 20)
        Me.txtEgo2.TabIndex = 215
        Me.txtEgo2.Text = "1"
        Me.txtEgo2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFx2
        '
        Me.txtFx2.Enabled = False
        Me.txtFx2.Location = New System.Drawing.Point(217, 361)
        Me.txtFx2.Name = "txtFx2"
        Me.txtFx2.Size = New System.Drawing.Size(36, 20)
        Me.txtFx2.TabIndex = 214
        Me.txtFx2.Text = "231"
        Me.txtFx2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtEquity2
        '
        Me.txtEquity2.Enabled = False
        Me.txtEquity2.Location = New System.Drawing.Point(496, 361)
        Me.txtEquity2.Name = "txtEquity2"
        Me.txtEquity2.Size = New System.Drawing.Size(36, 20)
        Me.txtEquity2.TabIndex = 218
        Me.txtEquity2.Text = "0"
        Me.txtEquity2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtAlter2
        '
        Me.txtAlter2.Enabled = False
        Me.txtAlter2.Location = New System.Drawing.Point(438, 361)
        Me.txtAlter2.Name = "txtAlter2"
        Me.txtAlter2.Size = New System.Drawing.Size(36, 20)
        Me.txtAlter2.TabIndex = 217
        Me.txtAlter2.Text = "0"
        Me.txtAlter2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'hsbEgo2
        '
        Me.hsbEgo2.CausesValidation = False
        Me.hsbEgo2.Enabled = False
        Me.hsbEgo2.Location = New System.Drawing.Point(350, 361)
        Me.hsbEgo2.Maximum = 109
        Me.hsbEgo2.Name = "hsbEgo2"
        Me.hsbEgo2.Size = New System.Drawing.Size(69, 20)
        Me.hsbEgo2.SmallChange = 5
        Me.hsbEgo2.TabIndex = 216
        '
        'hsbAlter2
        '
        Me.hsbAlter2.Enabled = False
        Me.hsbAlter2.Location = New System.Drawing.Point(421, 361)
        Me.hsbAlter2.Maximum = 109
        Me.hsbAlter2.Name = "hsbAlter2"
        Me.hsbAlter2.Size = New System.Drawing.Size(69, 20)
        Me.hsbAlter2.SmallChange = 5
        Me.hsbAlter2.TabIndex = 219
        '
        'cmdEditorEstrategias
        '
        Me.cmdEditorEstrategias.Location = New System.Drawing.Point(989, 205)
        Me.cmdEditorEstrategias.Name = "cmdEditorEstrategias"
        Me.cmdEditorEstrategias.Size = New System.Drawing.Size(56, 32)
        Me.cmdEditorEstrategias.TabIndex = 236
        Me.cmdEditorEstrategias.Text = "Genome"
        Me.cmdEditorEstrategias.UseVisualStyleBackColor = True
        '
        'DataGridView7
        '
        Me.DataGridView7.AllowDrop = True
        Me.DataGridView7.AllowUserToAddRows = False
        Me.DataGridView7.AllowUserToDeleteRows = False
        Me.DataGridView7.AllowUserToOrderColumns = True
        Me.DataGridView7.AllowUserToResizeColumns = False
        Me.DataGridView7.AllowUserToResizeRows = False
        Me.DataGridView7.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView7.Location = New System.Drawing.Point(1077, 119)
        Me.DataGridView7.Name = "DataGridView7"
        Me.DataGridView7.ReadOnly = True
        Me.DataGridView7.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DataGridView7.Size = New System.Drawing.Size(165, 25)
        Me.DataGridView7.TabIndex = 237
        '
        'cmdEstrategias
        '
        Me.cmdEstrategias.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEstrategias.Location = New System.Drawing.Point(1216, 148)
        Me.cmdEstrategias.Name = "cmdEstrategias"
        Me.cmdEstrategias.Size = New System.Drawing.Size(23, 23)
        Me.cmdEstrategias.TabIndex = 239
        Me.cmdEstrategias.Text = "+"
        Me.cmdEstrategias.UseVisualStyleBackColor = True
        Me.cmdEstrategias.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton03)
        Me.GroupBox1.Controls.Add(Me.RadioButton02)
        Me.GroupBox1.Controls.Add(Me.RadioButton01)
        Me.GroupBox1.Location = New System.Drawing.Point(735, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(120, 85)
        Me.GroupBox1.TabIndex = 240
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Neighbourhood"
        '
        'RadioButton03
        '
        Me.RadioButton03.AutoSize = True
        Me.RadioButton03.Location = New System.Drawing.Point(6, 62)
        Me.RadioButton03.Name = "RadioButton03"
        Me.RadioButton03.Size = New System.Drawing.Size(102, 17)
        Me.RadioButton03.TabIndex = 2
        Me.RadioButton03.Text = "Moore extended"
        Me.RadioButton03.UseVisualStyleBackColor = True
        '
        'RadioButton02
        '
        Me.RadioButton02.AutoSize = True
        Me.RadioButton02.Checked = True
        Me.RadioButton02.Location = New System.Drawing.Point(6, 39)
        Me.RadioButton02.Name = "RadioButton02"
        Me.RadioButton02.Size = New System.Drawing.Size(55, 17)
        Me.RadioButton02.TabIndex = 1
        Me.RadioButton02.TabStop = True
        Me.RadioButton02.Text = "Moore"
        Me.RadioButton02.UseVisualStyleBackColor = True
        '
        'RadioButton01
        '
        Me.RadioButton01.AutoSize = True
        Me.RadioButton01.Location = New System.Drawing.Point(6, 16)
        Me.RadioButton01.Name = "RadioButton01"
        Me.RadioButton01.Size = New System.Drawing.Size(92, 17)
        Me.RadioButton01.TabIndex = 0
        Me.RadioButton01.Text = "von Neumann"
        Me.RadioButton01.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton08)
        Me.GroupBox2.Controls.Add(Me.RadioButton07)
        Me.GroupBox2.Controls.Add(Me.RadioButton06)
        Me.GroupBox2.Controls.Add(Me.RadioButton05)
        Me.GroupBox2.Controls.Add(Me.RadioButton04)
        Me.GroupBox2.Location = New System.Drawing.Point(972, 7)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(122, 85)
        Me.GroupBox2.TabIndex = 241
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Random Neighbours"
        '
        'RadioButton08
        '
        Me.RadioButton08.AutoSize = True
        Me.RadioButton08.Location = New System.Drawing.Point(6, 62)
        Me.RadioButton08.Name = "RadioButton08"
        Me.RadioButton08.Size = New System.Drawing.Size(48, 17)
        Me.RadioButton08.TabIndex = 4
        Me.RadioButton08.Text = "25 %"
        Me.RadioButton08.UseVisualStyleBackColor = True
        '
        'RadioButton07
        '
        Me.RadioButton07.AutoSize = True
        Me.RadioButton07.Location = New System.Drawing.Point(63, 39)
        Me.RadioButton07.Name = "RadioButton07"
        Me.RadioButton07.Size = New System.Drawing.Size(48, 17)
        Me.RadioButton07.TabIndex = 3
        Me.RadioButton07.Text = "33 %"
        Me.RadioButton07.UseVisualStyleBackColor = True
        '
        'RadioButton06
        '
        Me.RadioButton06.AutoSize = True
        Me.RadioButton06.Checked = True
        Me.RadioButton06.Location = New System.Drawing.Point(6, 39)
        Me.RadioButton06.Name = "RadioButton06"
        Me.RadioButton06.Size = New System.Drawing.Size(48, 17)
        Me.RadioButton06.TabIndex = 2
        Me.RadioButton06.TabStop = True
        Me.RadioButton06.Text = "50 %"
        Me.RadioButton06.UseVisualStyleBackColor = True
        '
        'RadioButton05
        '
        Me.RadioButton05.AutoSize = True
        Me.RadioButton05.Location = New System.Drawing.Point(63, 16)
        Me.RadioButton05.Name = "RadioButton05"
        Me.RadioButton05.Size = New System.Drawing.Size(36, 17)
        Me.RadioButton05.TabIndex = 1
        Me.RadioButton05.Text = "All"
        Me.RadioButton05.UseVisualStyleBackColor = True
        '
        'RadioButton04
        '
        Me.RadioButton04.AutoSize = True
        Me.RadioButton04.Location = New System.Drawing.Point(6, 16)
        Me.RadioButton04.Name = "RadioButton04"
        Me.RadioButton04.Size = New System.Drawing.Size(51, 17)
        Me.RadioButton04.TabIndex = 0
        Me.RadioButton04.Text = "None"
        Me.RadioButton04.UseVisualStyleBackColor = True
        '
        'lblConsumo
        '
        Me.lblConsumo.AutoSize = True
        Me.lblConsumo.Location = New System.Drawing.Point(901, 748)
        Me.lblConsumo.Name = "lblConsumo"
        Me.lblConsumo.Size = New System.Drawing.Size(51, 13)
        Me.lblConsumo.TabIndex = 242
        Me.lblConsumo.Text = "Consumo"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtReplicExp)
        Me.GroupBox3.Controls.Add(Me.chkDivideJugadas)
        Me.GroupBox3.Controls.Add(Me.RadioButton11)
        Me.GroupBox3.Controls.Add(Me.RadioButton10)
        Me.GroupBox3.Controls.Add(Me.RadioButton09)
        Me.GroupBox3.Location = New System.Drawing.Point(735, 96)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(190, 85)
        Me.GroupBox3.TabIndex = 243
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Transition rule"
        '
        'txtReplicExp
        '
        Me.txtReplicExp.Location = New System.Drawing.Point(117, 39)
        Me.txtReplicExp.Name = "txtReplicExp"
        Me.txtReplicExp.Size = New System.Drawing.Size(40, 20)
        Me.txtReplicExp.TabIndex = 286
        Me.txtReplicExp.Text = "1"
        Me.txtReplicExp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkDivideJugadas
        '
        Me.chkDivideJugadas.AutoSize = True
        Me.chkDivideJugadas.Location = New System.Drawing.Point(79, 17)
        Me.chkDivideJugadas.Name = "chkDivideJugadas"
        Me.chkDivideJugadas.Size = New System.Drawing.Size(108, 17)
        Me.chkDivideJugadas.TabIndex = 285
        Me.chkDivideJugadas.Text = "pts. / interactions"
        Me.chkDivideJugadas.UseVisualStyleBackColor = True
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(6, 62)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(88, 17)
        Me.RadioButton11.TabIndex = 7
        Me.RadioButton11.Text = "Best average"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Location = New System.Drawing.Point(6, 39)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(105, 17)
        Me.RadioButton10.TabIndex = 6
        Me.RadioButton10.Text = "Replic. dynamics"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'RadioButton09
        '
        Me.RadioButton09.AutoSize = True
        Me.RadioButton09.Checked = True
        Me.RadioButton09.Location = New System.Drawing.Point(6, 16)
        Me.RadioButton09.Name = "RadioButton09"
        Me.RadioButton09.Size = New System.Drawing.Size(67, 17)
        Me.RadioButton09.TabIndex = 5
        Me.RadioButton09.TabStop = True
        Me.RadioButton09.Text = "MaxiMax"
        Me.RadioButton09.UseVisualStyleBackColor = True
        '
        'hsbIteraciones
        '
        Me.hsbIteraciones.LargeChange = 1
        Me.hsbIteraciones.Location = New System.Drawing.Point(9, 12)
        Me.hsbIteraciones.Maximum = 8
        Me.hsbIteraciones.Minimum = 1
        Me.hsbIteraciones.Name = "hsbIteraciones"
        Me.hsbIteraciones.Size = New System.Drawing.Size(60, 17)
        Me.hsbIteraciones.TabIndex = 244
        Me.hsbIteraciones.Value = 4
        '
        'hsbMaxJugadas
        '
        Me.hsbMaxJugadas.LargeChange = 1
        Me.hsbMaxJugadas.Location = New System.Drawing.Point(9, 33)
        Me.hsbMaxJugadas.Maximum = 32
        Me.hsbMaxJugadas.Minimum = 1
        Me.hsbMaxJugadas.Name = "hsbMaxJugadas"
        Me.hsbMaxJugadas.Size = New System.Drawing.Size(60, 17)
        Me.hsbMaxJugadas.TabIndex = 245
        Me.hsbMaxJugadas.Value = 32
        '
        'lblIteraciones
        '
        Me.lblIteraciones.AutoSize = True
        Me.lblIteraciones.Location = New System.Drawing.Point(72, 12)
        Me.lblIteraciones.Name = "lblIteraciones"
        Me.lblIteraciones.Size = New System.Drawing.Size(39, 13)
        Me.lblIteraciones.TabIndex = 246
        Me.lblIteraciones.Text = "Label2"
        '
        'lblMaxJugadas
        '
        Me.lblMaxJugadas.AutoSize = True
        Me.lblMaxJugadas.Location = New System.Drawing.Point(72, 35)
        Me.lblMaxJugadas.Name = "lblMaxJugadas"
        Me.lblMaxJugadas.Size = New System.Drawing.Size(39, 13)
        Me.lblMaxJugadas.TabIndex = 247
        Me.lblMaxJugadas.Text = "Label2"
        '
        'cmdNuevoMundo
        '
        Me.cmdNuevoMundo.Location = New System.Drawing.Point(872, 205)
        Me.cmdNuevoMundo.Name = "cmdNuevoMundo"
        Me.cmdNuevoMundo.Size = New System.Drawing.Size(53, 31)
        Me.cmdNuevoMundo.TabIndex = 248
        Me.cmdNuevoMundo.Text = "New"
        Me.cmdNuevoMundo.UseVisualStyleBackColor = True
        '
        'lblDebug
        '
        Me.lblDebug.AutoSize = True
        Me.lblDebug.Location = New System.Drawing.Point(1165, 748)
        Me.lblDebug.Name = "lblDebug"
        Me.lblDebug.Size = New System.Drawing.Size(49, 13)
        Me.lblDebug.TabIndex = 249
        Me.lblDebug.Text = "lblDebug"
        '
        'chkMutaciones
        '
        Me.chkMutaciones.AutoSize = True
        Me.chkMutaciones.Checked = True
        Me.chkMutaciones.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMutaciones.Location = New System.Drawing.Point(966, 168)
        Me.chkMutaciones.Name = "chkMutaciones"
        Me.chkMutaciones.Size = New System.Drawing.Size(105, 17)
        Me.chkMutaciones.TabIndex = 250
        Me.chkMutaciones.Text = "Mutations: 0,025"
        Me.chkMutaciones.UseVisualStyleBackColor = True
        '
        'hsbMutaciones
        '
        Me.hsbMutaciones.LargeChange = 1
        Me.hsbMutaciones.Location = New System.Drawing.Point(989, 186)
        Me.hsbMutaciones.Name = "hsbMutaciones"
        Me.hsbMutaciones.Size = New System.Drawing.Size(59, 16)
        Me.hsbMutaciones.TabIndex = 251
        Me.hsbMutaciones.Value = 25
        '
        'lblFlechaLarga1
        '
        Me.lblFlechaLarga1.AutoSize = True
        Me.lblFlechaLarga1.ForeColor = System.Drawing.Color.Red
        Me.lblFlechaLarga1.Location = New System.Drawing.Point(12, 52)
        Me.lblFlechaLarga1.Name = "lblFlechaLarga1"
        Me.lblFlechaLarga1.Size = New System.Drawing.Size(133, 13)
        Me.lblFlechaLarga1.TabIndex = 253
        Me.lblFlechaLarga1.Text = "<----------------------------------------"
        Me.lblFlechaLarga1.Visible = False
        '
        'lblFlechaLarga2
        '
        Me.lblFlechaLarga2.AutoSize = True
        Me.lblFlechaLarga2.Location = New System.Drawing.Point(12, 367)
        Me.lblFlechaLarga2.Name = "lblFlechaLarga2"
        Me.lblFlechaLarga2.Size = New System.Drawing.Size(133, 13)
        Me.lblFlechaLarga2.TabIndex = 254
        Me.lblFlechaLarga2.Text = "<----------------------------------------"
        Me.lblFlechaLarga2.Visible = False
        '
        'lblCoopGlobal
        '
        Me.lblCoopGlobal.AutoSize = True
        Me.lblCoopGlobal.ForeColor = System.Drawing.Color.Red
        Me.lblCoopGlobal.Location = New System.Drawing.Point(1028, 748)
        Me.lblCoopGlobal.Name = "lblCoopGlobal"
        Me.lblCoopGlobal.Size = New System.Drawing.Size(62, 13)
        Me.lblCoopGlobal.TabIndex = 255
        Me.lblCoopGlobal.Text = "CoopGlobal"
        '
        'hsbStepX
        '
        Me.hsbStepX.LargeChange = 1
        Me.hsbStepX.Location = New System.Drawing.Point(1248, 145)
        Me.hsbStepX.Maximum = 3
        Me.hsbStepX.Minimum = 1
        Me.hsbStepX.Name = "hsbStepX"
        Me.hsbStepX.Size = New System.Drawing.Size(28, 17)
        Me.hsbStepX.TabIndex = 256
        Me.hsbStepX.Value = 1
        '
        'vsbStepY
        '
        Me.vsbStepY.LargeChange = 1
        Me.vsbStepY.Location = New System.Drawing.Point(1277, 120)
        Me.vsbStepY.Maximum = 3
        Me.vsbStepY.Minimum = 1
        Me.vsbStepY.Name = "vsbStepY"
        Me.vsbStepY.Size = New System.Drawing.Size(16, 26)
        Me.vsbStepY.TabIndex = 257
        Me.vsbStepY.Value = 3
        '
        'lblStepXY
        '
        Me.lblStepXY.AutoSize = True
        Me.lblStepXY.Location = New System.Drawing.Point(1248, 126)
        Me.lblStepXY.Name = "lblStepXY"
        Me.lblStepXY.Size = New System.Drawing.Size(28, 13)
        Me.lblStepXY.TabIndex = 258
        Me.lblStepXY.Text = "3 - 3"
        '
        'lblTiempo
        '
        Me.lblTiempo.AutoSize = True
        Me.lblTiempo.Location = New System.Drawing.Point(956, 748)
        Me.lblTiempo.Name = "lblTiempo"
        Me.lblTiempo.Size = New System.Drawing.Size(52, 13)
        Me.lblTiempo.TabIndex = 260
        Me.lblTiempo.Text = "lblTiempo"
        '
        'chkInfoCompleta
        '
        Me.chkInfoCompleta.Location = New System.Drawing.Point(903, 695)
        Me.chkInfoCompleta.Name = "chkInfoCompleta"
        Me.chkInfoCompleta.Size = New System.Drawing.Size(78, 31)
        Me.chkInfoCompleta.TabIndex = 261
        Me.chkInfoCompleta.Text = "Complete Information"
        Me.chkInfoCompleta.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.RadioButton13)
        Me.GroupBox4.Controls.Add(Me.RadioButton12)
        Me.GroupBox4.Location = New System.Drawing.Point(1100, 73)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(132, 40)
        Me.GroupBox4.TabIndex = 262
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "View"
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.Location = New System.Drawing.Point(68, 16)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(61, 17)
        Me.RadioButton13.TabIndex = 1
        Me.RadioButton13.Text = "Classes"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Checked = True
        Me.RadioButton12.Location = New System.Drawing.Point(8, 16)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(63, 17)
        Me.RadioButton12.TabIndex = 0
        Me.RadioButton12.TabStop = True
        Me.RadioButton12.Text = "Species"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'chkCopiarCasta0
        '
        Me.chkCopiarCasta0.AutoSize = True
        Me.chkCopiarCasta0.Checked = True
        Me.chkCopiarCasta0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCopiarCasta0.Location = New System.Drawing.Point(1100, 25)
        Me.chkCopiarCasta0.Name = "chkCopiarCasta0"
        Me.chkCopiarCasta0.Size = New System.Drawing.Size(53, 17)
        Me.chkCopiarCasta0.TabIndex = 263
        Me.chkCopiarCasta0.Text = "Equal"
        Me.chkCopiarCasta0.UseVisualStyleBackColor = True
        '
        'chkCopiarCasta1
        '
        Me.chkCopiarCasta1.AutoSize = True
        Me.chkCopiarCasta1.Checked = True
        Me.chkCopiarCasta1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCopiarCasta1.Location = New System.Drawing.Point(1157, 25)
        Me.chkCopiarCasta1.Name = "chkCopiarCasta1"
        Me.chkCopiarCasta1.Size = New System.Drawing.Size(55, 17)
        Me.chkCopiarCasta1.TabIndex = 264
        Me.chkCopiarCasta1.Text = "Lower"
        Me.chkCopiarCasta1.UseVisualStyleBackColor = True
        '
        'chkCopiarCasta2
        '
        Me.chkCopiarCasta2.AutoSize = True
        Me.chkCopiarCasta2.Checked = True
        Me.chkCopiarCasta2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCopiarCasta2.Location = New System.Drawing.Point(1217, 25)
        Me.chkCopiarCasta2.Name = "chkCopiarCasta2"
        Me.chkCopiarCasta2.Size = New System.Drawing.Size(57, 17)
        Me.chkCopiarCasta2.TabIndex = 265
        Me.chkCopiarCasta2.Text = "Higher"
        Me.chkCopiarCasta2.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(1097, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(189, 13)
        Me.Label2.TabIndex = 266
        Me.Label2.Text = "Copy player's strategy whose class is..."
        '
        'chkCopiarCastaPadres
        '
        Me.chkCopiarCastaPadres.AutoSize = True
        Me.chkCopiarCastaPadres.Checked = True
        Me.chkCopiarCastaPadres.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCopiarCastaPadres.Location = New System.Drawing.Point(1100, 46)
        Me.chkCopiarCastaPadres.Name = "chkCopiarCastaPadres"
        Me.chkCopiarCastaPadres.Size = New System.Drawing.Size(117, 17)
        Me.chkCopiarCastaPadres.TabIndex = 267
        Me.chkCopiarCastaPadres.Text = "Copy parents' class"
        Me.chkCopiarCastaPadres.UseVisualStyleBackColor = True
        '
        'cmdChart
        '
        Me.cmdChart.Location = New System.Drawing.Point(1051, 205)
        Me.cmdChart.Name = "cmdChart"
        Me.cmdChart.Size = New System.Drawing.Size(62, 31)
        Me.cmdChart.TabIndex = 269
        Me.cmdChart.Text = "Chart"
        Me.cmdChart.UseVisualStyleBackColor = True
        '
        'chkPayOffDominant
        '
        Me.chkPayOffDominant.Location = New System.Drawing.Point(989, 695)
        Me.chkPayOffDominant.Name = "chkPayOffDominant"
        Me.chkPayOffDominant.Size = New System.Drawing.Size(117, 31)
        Me.chkPayOffDominant.TabIndex = 270
        Me.chkPayOffDominant.Text = "Rule out pay off dominated equilbria"
        Me.chkPayOffDominant.UseVisualStyleBackColor = True
        '
        'lblGeneracion
        '
        Me.lblGeneracion.AutoSize = True
        Me.lblGeneracion.Location = New System.Drawing.Point(1130, 748)
        Me.lblGeneracion.Name = "lblGeneracion"
        Me.lblGeneracion.Size = New System.Drawing.Size(13, 13)
        Me.lblGeneracion.TabIndex = 271
        Me.lblGeneracion.Text = "0"
        Me.lblGeneracion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkRandomize
        '
        Me.chkRandomize.AutoSize = True
        Me.chkRandomize.Location = New System.Drawing.Point(880, 186)
        Me.chkRandomize.Name = "chkRandomize"
        Me.chkRandomize.Size = New System.Drawing.Size(79, 17)
        Me.chkRandomize.TabIndex = 272
        Me.chkRandomize.Text = "Randomize"
        Me.chkRandomize.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(170, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(361, 14)
        Me.Label3.TabIndex = 273
        Me.Label3.Text = "This is always the user's evaluation! None of the players."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(1247, 729)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 274
        Me.Label4.Text = "Label4"
        Me.Label4.Visible = False
        '
        'lblRotulo5
        '
        Me.lblRotulo5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRotulo5.Location = New System.Drawing.Point(55, 343)
        Me.lblRotulo5.Name = "lblRotulo5"
        Me.lblRotulo5.Size = New System.Drawing.Size(155, 13)
        Me.lblRotulo5.TabIndex = 276
        Me.lblRotulo5.Text = "2000 's evaluation ->"
        Me.lblRotulo5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DataGridView8
        '
        Me.DataGridView8.AllowUserToAddRows = False
        Me.DataGridView8.AllowUserToDeleteRows = False
        Me.DataGridView8.AllowUserToResizeColumns = False
        Me.DataGridView8.AllowUserToResizeRows = False
        Me.DataGridView8.ColumnHeadersHeight = 20
        Me.DataGridView8.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView8.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4})
        Me.DataGridView8.EnableHeadersVisualStyles = False
        Me.DataGridView8.Location = New System.Drawing.Point(6, 654)
        Me.DataGridView8.Name = "DataGridView8"
        Me.DataGridView8.ReadOnly = True
        Me.DataGridView8.RowHeadersVisible = False
        Me.DataGridView8.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridView8.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView8.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DataGridView8.Size = New System.Drawing.Size(526, 143)
        Me.DataGridView8.TabIndex = 278
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Column1"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'lblRotulo7
        '
        Me.lblRotulo7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRotulo7.Location = New System.Drawing.Point(543, 750)
        Me.lblRotulo7.Name = "lblRotulo7"
        Me.lblRotulo7.Size = New System.Drawing.Size(250, 30)
        Me.lblRotulo7.TabIndex = 279
        Me.lblRotulo7.Text = "[random]    /No data: 1.1 -> 0 - 1 or 1.2 -> ad hoc/   )Trigger(    >Trembli" & _
            "ng<"
        Me.lblRotulo7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkRacismo
        '
        Me.chkRacismo.AutoSize = True
        Me.chkRacismo.Location = New System.Drawing.Point(546, 702)
        Me.chkRacismo.Name = "chkRacismo"
        Me.chkRacismo.Size = New System.Drawing.Size(67, 17)
        Me.chkRacismo.TabIndex = 280
        Me.chkRacismo.Text = "Racismo"
        Me.chkRacismo.UseVisualStyleBackColor = True
        '
        'DataGridView9
        '
        Me.DataGridView9.AllowUserToResizeColumns = False
        Me.DataGridView9.AllowUserToResizeRows = False
        Me.DataGridView9.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView9.Location = New System.Drawing.Point(866, 4)
        Me.DataGridView9.Name = "DataGridView9"
        Me.DataGridView9.Size = New System.Drawing.Size(93, 93)
        Me.DataGridView9.TabIndex = 281
        '
        'chkMultiPor
        '
        Me.chkMultiPor.AutoSize = True
        Me.chkMultiPor.Location = New System.Drawing.Point(1219, 709)
        Me.chkMultiPor.Name = "chkMultiPor"
        Me.chkMultiPor.Size = New System.Drawing.Size(77, 17)
        Me.chkMultiPor.TabIndex = 283
        Me.chkMultiPor.Text = "* 100 (test)"
        Me.chkMultiPor.UseVisualStyleBackColor = True
        Me.chkMultiPor.Visible = False
        '
        'lblMinimoVivir
        '
        Me.lblMinimoVivir.AutoSize = True
        Me.lblMinimoVivir.Location = New System.Drawing.Point(1233, 178)
        Me.lblMinimoVivir.Name = "lblMinimoVivir"
        Me.lblMinimoVivir.Size = New System.Drawing.Size(70, 13)
        Me.lblMinimoVivir.TabIndex = 285
        Me.lblMinimoVivir.Text = "lblMinimoVivir"
        '
        'hsbMinimoVivir
        '
        Me.hsbMinimoVivir.Location = New System.Drawing.Point(1128, 174)
        Me.hsbMinimoVivir.Maximum = 2009
        Me.hsbMinimoVivir.Name = "hsbMinimoVivir"
        Me.hsbMinimoVivir.Size = New System.Drawing.Size(100, 17)
        Me.hsbMinimoVivir.TabIndex = 284
        Me.ToolTip1.SetToolTip(Me.hsbMinimoVivir, "Minimum to survive (average in X matches)")
        Me.hsbMinimoVivir.Value = 4
        '
        'lblCadaX
        '
        Me.lblCadaX.AutoSize = True
        Me.lblCadaX.Location = New System.Drawing.Point(1233, 197)
        Me.lblCadaX.Name = "lblCadaX"
        Me.lblCadaX.Size = New System.Drawing.Size(49, 13)
        Me.lblCadaX.TabIndex = 287
        Me.lblCadaX.Text = "lblCadaX"
        '
        'hsbCadaX
        '
        Me.hsbCadaX.Location = New System.Drawing.Point(1128, 193)
        Me.hsbCadaX.Maximum = 201
        Me.hsbCadaX.Minimum = 1
        Me.hsbCadaX.Name = "hsbCadaX"
        Me.hsbCadaX.Size = New System.Drawing.Size(100, 17)
        Me.hsbCadaX.TabIndex = 286
        Me.ToolTip1.SetToolTip(Me.hsbCadaX, "Every X interactions")
        Me.hsbCadaX.Value = 4
        '
        'lblMinimoReproducir
        '
        Me.lblMinimoReproducir.AutoSize = True
        Me.lblMinimoReproducir.Location = New System.Drawing.Point(1233, 217)
        Me.lblMinimoReproducir.Name = "lblMinimoReproducir"
        Me.lblMinimoReproducir.Size = New System.Drawing.Size(102, 13)
        Me.lblMinimoReproducir.TabIndex = 289
        Me.lblMinimoReproducir.Text = "lblMinimoReproducir"
        '
        'hsbMinimoReproducir
        '
        Me.hsbMinimoReproducir.Location = New System.Drawing.Point(1128, 213)
        Me.hsbMinimoReproducir.Maximum = 209
        Me.hsbMinimoReproducir.Name = "hsbMinimoReproducir"
        Me.hsbMinimoReproducir.Size = New System.Drawing.Size(100, 17)
        Me.hsbMinimoReproducir.TabIndex = 288
        Me.ToolTip1.SetToolTip(Me.hsbMinimoReproducir, "Minimum to reproduce")
        Me.hsbMinimoReproducir.Value = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(902, 729)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(262, 13)
        Me.Label1.TabIndex = 290
        Me.Label1.Text = "RAM        /    Time    /   Decisions ->  Coop.  /  Gener."
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Location = New System.Drawing.Point(549, 212)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(35, 13)
        Me.lblInfo.TabIndex = 291
        Me.lblInfo.Text = "lblInfo"
        '
        'chkRacismoR
        '
        Me.chkRacismoR.Checked = True
        Me.chkRacismoR.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRacismoR.Location = New System.Drawing.Point(546, 721)
        Me.chkRacismoR.Name = "chkRacismoR"
        Me.chkRacismoR.Size = New System.Drawing.Size(35, 31)
        Me.chkRacismoR.TabIndex = 293
        Me.chkRacismoR.Text = "R"
        Me.chkRacismoR.UseVisualStyleBackColor = True
        '
        'chkRacismoG
        '
        Me.chkRacismoG.Checked = True
        Me.chkRacismoG.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRacismoG.Location = New System.Drawing.Point(584, 721)
        Me.chkRacismoG.Name = "chkRacismoG"
        Me.chkRacismoG.Size = New System.Drawing.Size(35, 31)
        Me.chkRacismoG.TabIndex = 294
        Me.chkRacismoG.Text = "G"
        Me.chkRacismoG.UseVisualStyleBackColor = True
        '
        'chkRacismoB
        '
        Me.chkRacismoB.Checked = True
        Me.chkRacismoB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRacismoB.Location = New System.Drawing.Point(622, 721)
        Me.chkRacismoB.Name = "chkRacismoB"
        Me.chkRacismoB.Size = New System.Drawing.Size(35, 31)
        Me.chkRacismoB.TabIndex = 295
        Me.chkRacismoB.Text = "B"
        Me.chkRacismoB.UseVisualStyleBackColor = True
        '
        'chkMutacionLimitada
        '
        Me.chkMutacionLimitada.AutoSize = True
        Me.chkMutacionLimitada.Location = New System.Drawing.Point(966, 148)
        Me.chkMutacionLimitada.Name = "chkMutacionLimitada"
        Me.chkMutacionLimitada.Size = New System.Drawing.Size(108, 17)
        Me.chkMutacionLimitada.TabIndex = 296
        Me.chkMutacionLimitada.Text = "Closed gene pool"
        Me.chkMutacionLimitada.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 7500
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 100
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(138, 49)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(24, 13)
        Me.Label12.TabIndex = 514
        Me.Label12.Text = "w()"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(138, 364)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 13)
        Me.Label5.TabIndex = 515
        Me.Label5.Text = "w()"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkTrembling
        '
        Me.chkTrembling.AutoSize = True
        Me.chkTrembling.Location = New System.Drawing.Point(670, 702)
        Me.chkTrembling.Name = "chkTrembling"
        Me.chkTrembling.Size = New System.Drawing.Size(101, 17)
        Me.chkTrembling.TabIndex = 516
        Me.chkTrembling.Text = "Trembling Hand"
        Me.chkTrembling.UseVisualStyleBackColor = True
        '
        'chkAzarMirando
        '
        Me.chkAzarMirando.AutoSize = True
        Me.chkAzarMirando.Location = New System.Drawing.Point(670, 728)
        Me.chkAzarMirando.Name = "chkAzarMirando"
        Me.chkAzarMirando.Size = New System.Drawing.Size(114, 17)
        Me.chkAzarMirando.TabIndex = 517
        Me.chkAzarMirando.Text = "Azar condicionado"
        Me.chkAzarMirando.UseVisualStyleBackColor = True
        '
        'cmdSaveWorldSettings
        '
        Me.cmdSaveWorldSettings.Location = New System.Drawing.Point(898, 771)
        Me.cmdSaveWorldSettings.Name = "cmdSaveWorldSettings"
        Me.cmdSaveWorldSettings.Size = New System.Drawing.Size(91, 25)
        Me.cmdSaveWorldSettings.TabIndex = 518
        Me.cmdSaveWorldSettings.Text = "Save"
        Me.cmdSaveWorldSettings.UseVisualStyleBackColor = True
        '
        'cmdLoadWorldSettings
        '
        Me.cmdLoadWorldSettings.Location = New System.Drawing.Point(999, 771)
        Me.cmdLoadWorldSettings.Name = "cmdLoadWorldSettings"
        Me.cmdLoadWorldSettings.Size = New System.Drawing.Size(91, 25)
        Me.cmdLoadWorldSettings.TabIndex = 519
        Me.cmdLoadWorldSettings.Text = "Load"
        Me.cmdLoadWorldSettings.UseVisualStyleBackColor = True
        '
        'Mundo_2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1304, 803)
        Me.Controls.Add(Me.cmdLoadWorldSettings)
        Me.Controls.Add(Me.cmdSaveWorldSettings)
        Me.Controls.Add(Me.chkAzarMirando)
        Me.Controls.Add(Me.chkTrembling)
        Me.Controls.Add(Me.cmdNuevoMundo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.chkMutacionLimitada)
        Me.Controls.Add(Me.chkRacismoB)
        Me.Controls.Add(Me.chkRacismoG)
        Me.Controls.Add(Me.chkRacismoR)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkMultiPor)
        Me.Controls.Add(Me.DataGridView9)
        Me.Controls.Add(Me.chkRacismo)
        Me.Controls.Add(Me.lblRotulo7)
        Me.Controls.Add(Me.DataGridView8)
        Me.Controls.Add(Me.lblRotulo5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblGeneracion)
        Me.Controls.Add(Me.chkCopiarCastaPadres)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chkCopiarCasta2)
        Me.Controls.Add(Me.chkCopiarCasta1)
        Me.Controls.Add(Me.chkCopiarCasta0)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.lblTiempo)
        Me.Controls.Add(Me.lblStepXY)
        Me.Controls.Add(Me.vsbStepY)
        Me.Controls.Add(Me.hsbStepX)
        Me.Controls.Add(Me.lblCoopGlobal)
        Me.Controls.Add(Me.lblFlechaLarga2)
        Me.Controls.Add(Me.lblFlechaLarga1)
        Me.Controls.Add(Me.hsbMutaciones)
        Me.Controls.Add(Me.chkMutaciones)
        Me.Controls.Add(Me.lblDebug)
        Me.Controls.Add(Me.lblMaxJugadas)
        Me.Controls.Add(Me.lblIteraciones)
        Me.Controls.Add(Me.hsbMaxJugadas)
        Me.Controls.Add(Me.hsbIteraciones)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.lblConsumo)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdEstrategias)
        Me.Controls.Add(Me.DataGridView7)
        Me.Controls.Add(Me.cmdEditorEstrategias)
        Me.Controls.Add(Me.chkMaximizer2)
        Me.Controls.Add(Me.lblRotulo2)
        Me.Controls.Add(Me.txtGrado2)
        Me.Controls.Add(Me.hsbGrado2)
        Me.Controls.Add(Me.lblSigno2)
        Me.Controls.Add(Me.txtEgo2)
        Me.Controls.Add(Me.txtFx2)
        Me.Controls.Add(Me.txtEquity2)
        Me.Controls.Add(Me.txtAlter2)
        Me.Controls.Add(Me.hsbEgo2)
        Me.Controls.Add(Me.hsbAlter2)
        Me.Controls.Add(Me.chkMaximizer1)
        Me.Controls.Add(Me.lblRotulo1)
        Me.Controls.Add(Me.txtGrado1)
        Me.Controls.Add(Me.hsbGrado1)
        Me.Controls.Add(Me.lblSigno1)
        Me.Controls.Add(Me.txtEgo1)
        Me.Controls.Add(Me.txtFx1)
        Me.Controls.Add(Me.txtEquity1)
        Me.Controls.Add(Me.txtAlter1)
        Me.Controls.Add(Me.hsbEgo1)
        Me.Controls.Add(Me.hsbAlter1)
        Me.Controls.Add(Me.DataGridView6)
        Me.Controls.Add(Me.DataGridView5)
        Me.Controls.Add(Me.DataGridView4)
        Me.Controls.Add(Me.DataGridView3)
        Me.Controls.Add(Me.DataGridView2)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.cmdJugar)
        Me.Controls.Add(Me.cmdChart)
        Me.Controls.Add(Me.chkRandomize)
        Me.Controls.Add(Me.chkInfoCompleta)
        Me.Controls.Add(Me.chkPayOffDominant)
        Me.Controls.Add(Me.hsbMinimoVivir)
        Me.Controls.Add(Me.hsbCadaX)
        Me.Controls.Add(Me.hsbMinimoReproducir)
        Me.Controls.Add(Me.lblMinimoVivir)
        Me.Controls.Add(Me.lblCadaX)
        Me.Controls.Add(Me.lblMinimoReproducir)
        Me.Name = "Mundo_2"
        Me.Text = "Mundo (2022 C)"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.DataGridView8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tmrCheca As System.Windows.Forms.Timer
    Friend WithEvents cmdJugar As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView4 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView6 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView5 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkMaximizer1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblRotulo1 As System.Windows.Forms.Label
    Friend WithEvents txtGrado1 As System.Windows.Forms.TextBox
    Friend WithEvents hsbGrado1 As System.Windows.Forms.HScrollBar
    Friend WithEvents lblSigno1 As System.Windows.Forms.Label
    Friend WithEvents txtEgo1 As System.Windows.Forms.TextBox
    Friend WithEvents txtFx1 As System.Windows.Forms.TextBox
    Friend WithEvents txtEquity1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAlter1 As System.Windows.Forms.TextBox
    Friend WithEvents hsbEgo1 As System.Windows.Forms.HScrollBar
    Friend WithEvents hsbAlter1 As System.Windows.Forms.HScrollBar
    Friend WithEvents chkMaximizer2 As System.Windows.Forms.CheckBox
    Friend WithEvents lblRotulo2 As System.Windows.Forms.Label
    Friend WithEvents txtGrado2 As System.Windows.Forms.TextBox
    Friend WithEvents hsbGrado2 As System.Windows.Forms.HScrollBar
    Friend WithEvents lblSigno2 As System.Windows.Forms.Label
    Friend WithEvents txtEgo2 As System.Windows.Forms.TextBox
    Friend WithEvents txtFx2 As System.Windows.Forms.TextBox
    Friend WithEvents txtEquity2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAlter2 As System.Windows.Forms.TextBox
    Friend WithEvents hsbEgo2 As System.Windows.Forms.HScrollBar
    Friend WithEvents hsbAlter2 As System.Windows.Forms.HScrollBar
    Friend WithEvents cmdEditorEstrategias As System.Windows.Forms.Button
    Friend WithEvents DataGridView7 As System.Windows.Forms.DataGridView
    Friend WithEvents cmdEstrategias As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton03 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton02 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton01 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton08 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton07 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton06 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton05 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton04 As System.Windows.Forms.RadioButton
    Friend WithEvents lblConsumo As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton09 As System.Windows.Forms.RadioButton
    Friend WithEvents hsbIteraciones As System.Windows.Forms.HScrollBar
    Friend WithEvents hsbMaxJugadas As System.Windows.Forms.HScrollBar
    Friend WithEvents lblIteraciones As System.Windows.Forms.Label
    Friend WithEvents lblMaxJugadas As System.Windows.Forms.Label
    Friend WithEvents cmdNuevoMundo As System.Windows.Forms.Button
    Friend WithEvents lblDebug As System.Windows.Forms.Label
    Friend WithEvents chkMutaciones As System.Windows.Forms.CheckBox
    Friend WithEvents hsbMutaciones As System.Windows.Forms.HScrollBar
    Friend WithEvents lblFlechaLarga1 As System.Windows.Forms.Label
    Friend WithEvents lblFlechaLarga2 As System.Windows.Forms.Label
    Friend WithEvents lblCoopGlobal As System.Windows.Forms.Label

    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents hsbStepX As System.Windows.Forms.HScrollBar
    Friend WithEvents vsbStepY As System.Windows.Forms.VScrollBar
    Friend WithEvents lblStepXY As System.Windows.Forms.Label
    Friend WithEvents lblTiempo As System.Windows.Forms.Label
    Friend WithEvents chkInfoCompleta As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents chkCopiarCasta0 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCopiarCasta1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCopiarCasta2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkCopiarCastaPadres As System.Windows.Forms.CheckBox
    Friend WithEvents cmdChart As System.Windows.Forms.Button
    Friend WithEvents chkPayOffDominant As System.Windows.Forms.CheckBox
    Friend WithEvents lblGeneracion As System.Windows.Forms.Label
    Friend WithEvents chkRandomize As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblRotulo5 As System.Windows.Forms.Label
    Friend WithEvents DataGridView8 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblRotulo7 As System.Windows.Forms.Label
    Friend WithEvents chkRacismo As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridView9 As System.Windows.Forms.DataGridView
    Friend WithEvents chkMultiPor As System.Windows.Forms.CheckBox
    Friend WithEvents chkDivideJugadas As System.Windows.Forms.CheckBox
    Friend WithEvents txtReplicExp As System.Windows.Forms.TextBox
    Friend WithEvents lblMinimoVivir As System.Windows.Forms.Label
    Friend WithEvents hsbMinimoVivir As System.Windows.Forms.HScrollBar
    Friend WithEvents lblCadaX As System.Windows.Forms.Label
    Friend WithEvents hsbCadaX As System.Windows.Forms.HScrollBar
    Friend WithEvents lblMinimoReproducir As System.Windows.Forms.Label
    Friend WithEvents hsbMinimoReproducir As System.Windows.Forms.HScrollBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents chkRacismoR As System.Windows.Forms.CheckBox
    Friend WithEvents chkRacismoG As System.Windows.Forms.CheckBox
    Friend WithEvents chkRacismoB As System.Windows.Forms.CheckBox
    Friend WithEvents chkMutacionLimitada As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkTrembling As System.Windows.Forms.CheckBox
    Friend WithEvents chkAzarMirando As System.Windows.Forms.CheckBox
    Friend WithEvents cmdSaveWorldSettings As System.Windows.Forms.Button
    Friend WithEvents cmdLoadWorldSettings As System.Windows.Forms.Button
End Class
