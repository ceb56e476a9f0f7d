Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region " Código generado por el Diseñador de Windows Forms "

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle3 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle4 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle5 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle7 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle8 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle9 = New System.Windows.Forms.DataGridViewCellStyle
        Me.cmdIntermedios = New System.Windows.Forms.Button
        Me.hsbColumnas = New System.Windows.Forms.HScrollBar
        Me.vsbFilas = New System.Windows.Forms.VScrollBar
        Me.lblDimensiones = New System.Windows.Forms.Label
        Me.txtEgo1 = New System.Windows.Forms.TextBox
        Me.hsbEgo1 = New System.Windows.Forms.HScrollBar
        Me.txtEgo2 = New System.Windows.Forms.TextBox
        Me.txtEgo3 = New System.Windows.Forms.TextBox
        Me.hsbEgo2 = New System.Windows.Forms.HScrollBar
        Me.txtEgo4 = New System.Windows.Forms.TextBox
        Me.txtAlter4 = New System.Windows.Forms.TextBox
        Me.txtAlter3 = New System.Windows.Forms.TextBox
        Me.hsbEgo4 = New System.Windows.Forms.HScrollBar
        Me.txtAlter2 = New System.Windows.Forms.TextBox
        Me.hsbEgo3 = New System.Windows.Forms.HScrollBar
        Me.txtAlter1 = New System.Windows.Forms.TextBox
        Me.txtFx4 = New System.Windows.Forms.TextBox
        Me.txtFx3 = New System.Windows.Forms.TextBox
        Me.hsbAlter4 = New System.Windows.Forms.HScrollBar
        Me.txtFx2 = New System.Windows.Forms.TextBox
        Me.hsbAlter3 = New System.Windows.Forms.HScrollBar
        Me.txtFx1 = New System.Windows.Forms.TextBox
        Me.txtEquity4 = New System.Windows.Forms.TextBox
        Me.txtEquity3 = New System.Windows.Forms.TextBox
        Me.hsbAlter2 = New System.Windows.Forms.HScrollBar
        Me.txtEquity2 = New System.Windows.Forms.TextBox
        Me.hsbAlter1 = New System.Windows.Forms.HScrollBar
        Me.txtEquity1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmdWorld = New System.Windows.Forms.Button
        Me.lblSigno1 = New System.Windows.Forms.Label
        Me.lblSigno2 = New System.Windows.Forms.Label
        Me.lblSigno3 = New System.Windows.Forms.Label
        Me.lblSigno4 = New System.Windows.Forms.Label
        Me.txtGrado1 = New System.Windows.Forms.TextBox
        Me.txtGrado4 = New System.Windows.Forms.TextBox
        Me.txtGrado3 = New System.Windows.Forms.TextBox
        Me.txtGrado2 = New System.Windows.Forms.TextBox
        Me.hsbGrado1 = New System.Windows.Forms.HScrollBar
        Me.hsbGrado2 = New System.Windows.Forms.HScrollBar
        Me.hsbGrado3 = New System.Windows.Forms.HScrollBar
        Me.hsbGrado4 = New System.Windows.Forms.HScrollBar
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkMaterialCarOrd = New System.Windows.Forms.CheckBox
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkTransparencia = New System.Windows.Forms.CheckBox
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.chkMaximizer1 = New System.Windows.Forms.CheckBox
        Me.chkMaximizer2 = New System.Windows.Forms.CheckBox
        Me.chkMaximizer4 = New System.Windows.Forms.CheckBox
        Me.chkMaximizer3 = New System.Windows.Forms.CheckBox
        Me.chkMaximizer6 = New System.Windows.Forms.CheckBox
        Me.chkMaximizer5 = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtGrado5 = New System.Windows.Forms.TextBox
        Me.txtGrado6 = New System.Windows.Forms.TextBox
        Me.hsbGrado5 = New System.Windows.Forms.HScrollBar
        Me.hsbGrado6 = New System.Windows.Forms.HScrollBar
        Me.lblSigno6 = New System.Windows.Forms.Label
        Me.lblSigno5 = New System.Windows.Forms.Label
        Me.txtEgo5 = New System.Windows.Forms.TextBox
        Me.txtFx6 = New System.Windows.Forms.TextBox
        Me.txtFx5 = New System.Windows.Forms.TextBox
        Me.txtEquity6 = New System.Windows.Forms.TextBox
        Me.txtEquity5 = New System.Windows.Forms.TextBox
        Me.txtAlter6 = New System.Windows.Forms.TextBox
        Me.txtAlter5 = New System.Windows.Forms.TextBox
        Me.txtEgo6 = New System.Windows.Forms.TextBox
        Me.hsbEgo5 = New System.Windows.Forms.HScrollBar
        Me.hsbEgo6 = New System.Windows.Forms.HScrollBar
        Me.hsbAlter5 = New System.Windows.Forms.HScrollBar
        Me.hsbAlter6 = New System.Windows.Forms.HScrollBar
        Me.Label14 = New System.Windows.Forms.Label
        Me.DataGridView0 = New System.Windows.Forms.DataGridView
        Me.Numero = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Frecuencia = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Simultaneo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.A_igual_B = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.A_diferente_B = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.lblEquilibrios1 = New System.Windows.Forms.Label
        Me.lblEquilibrios2 = New System.Windows.Forms.Label
        Me.chkPayOffDominant1 = New System.Windows.Forms.CheckBox
        Me.chkPayOffDominant2 = New System.Windows.Forms.CheckBox
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.DataGridView3 = New System.Windows.Forms.DataGridView
        Me.cmdSeleccionar = New System.Windows.Forms.Button
        Me.DataGridView4 = New System.Windows.Forms.DataGridView
        Me.chkEvalPrimerMov = New System.Windows.Forms.CheckBox
        Me.lblValoracionF = New System.Windows.Forms.Label
        Me.lblValoracionC = New System.Windows.Forms.Label
        Me.lblDebug = New System.Windows.Forms.Label
        Me.hsbAtributosJuego = New System.Windows.Forms.HScrollBar
        Me.chkParticipa = New System.Windows.Forms.CheckBox
        Me.lblParticipaTotal = New System.Windows.Forms.Label
        Me.lblJuego0 = New System.Windows.Forms.Label
        Me.cmdReadFxControl = New System.Windows.Forms.Button
        Me.cmdWriteFxControl = New System.Windows.Forms.Button
        Me.chkLinkedGame = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmdSaveGames = New System.Windows.Forms.Button
        Me.lblDebugLeave = New System.Windows.Forms.Label
        Me.lblDebugEndEdit = New System.Windows.Forms.Label
        Me.lblJuego0_2 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.hsbAsignarJuego = New System.Windows.Forms.HScrollBar
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.cmdAsignarJuego = New System.Windows.Forms.Button
        Me.chkSoloPrimeraDeon = New System.Windows.Forms.CheckBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.lblMetodo1 = New System.Windows.Forms.Label
        Me.lblMetodo2 = New System.Windows.Forms.Label
        Me.cmdLoadGames = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DataGridView0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdIntermedios
        '
        Me.cmdIntermedios.Location = New System.Drawing.Point(663, 4)
        Me.cmdIntermedios.Name = "cmdIntermedios"
        Me.cmdIntermedios.Size = New System.Drawing.Size(58, 23)
        Me.cmdIntermedios.TabIndex = 50
        Me.cmdIntermedios.Text = "=|="
        Me.cmdIntermedios.UseVisualStyleBackColor = True
        '
        'hsbColumnas
        '
        Me.hsbColumnas.LargeChange = 1
        Me.hsbColumnas.Location = New System.Drawing.Point(464, 13)
        Me.hsbColumnas.Maximum = 4
        Me.hsbColumnas.Minimum = 1
        Me.hsbColumnas.Name = "hsbColumnas"
        Me.hsbColumnas.Size = New System.Drawing.Size(35, 17)
        Me.hsbColumnas.TabIndex = 52
        Me.hsbColumnas.Value = 4
        '
        'vsbFilas
        '
        Me.vsbFilas.LargeChange = 1
        Me.vsbFilas.Location = New System.Drawing.Point(444, 34)
        Me.vsbFilas.Maximum = 4
        Me.vsbFilas.Minimum = 1
        Me.vsbFilas.Name = "vsbFilas"
        Me.vsbFilas.Size = New System.Drawing.Size(17, 35)
        Me.vsbFilas.TabIndex = 53
        Me.vsbFilas.Value = 4
        '
        'lblDimensiones
        '
        Me.lblDimensiones.AutoSize = True
        Me.lblDimensiones.Location = New System.Drawing.Point(431, 13)
        Me.lblDimensiones.Name = "lblDimensiones"
        Me.lblDimensiones.Size = New System.Drawing.Size(30, 13)
        Me.lblDimensiones.TabIndex = 54
        Me.lblDimensiones.Text = "5 x 5"
        '
        'txtEgo1
        '
        Me.txtEgo1.BackColor = System.Drawing.SystemColors.Window
        Me.txtEgo1.Location = New System.Drawing.Point(663, 215)
        Me.txtEgo1.Name = "txtEgo1"
        Me.txtEgo1.Size = New System.Drawing.Size(36, 20)
        Me.txtEgo1.TabIndex = 55
        Me.txtEgo1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'hsbEgo1
        '
        Me.hsbEgo1.CausesValidation = False
        Me.hsbEgo1.Location = New System.Drawing.Point(647, 214)
        Me.hsbEgo1.Maximum = 109
        Me.hsbEgo1.Name = "hsbEgo1"
        Me.hsbEgo1.Size = New System.Drawing.Size(69, 21)
        Me.hsbEgo1.SmallChange = 5
        Me.hsbEgo1.TabIndex = 106
        '
        'txtEgo2
        '
        Me.txtEgo2.BackColor = System.Drawing.SystemColors.Window
        Me.txtEgo2.Location = New System.Drawing.Point(663, 239)
        Me.txtEgo2.Name = "txtEgo2"
        Me.txtEgo2.Size = New System.Drawing.Size(36, 20)
        Me.txtEgo2.TabIndex = 107
        Me.txtEgo2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtEgo3
        '
        Me.txtEgo3.BackColor = System.Drawing.SystemColors.Window
        Me.txtEgo3.Location = New System.Drawing.Point(663, 460)
        Me.txtEgo3.Name = "txtEgo3"
        Me.txtEgo3.Size = New System.Drawing.Size(36, 20)
        Me.txtEgo3.TabIndex = 109
        Me.txtEgo3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'hsbEgo2
        '
        Me.hsbEgo2.Location = New System.Drawing.Point(647, 238)
        Me.hsbEgo2.Maximum = 109
        Me.hsbEgo2.Name = "hsbEgo2"
        Me.hsbEgo2.Size = New System.Drawing.Size(69, 21)
        Me.hsbEgo2.SmallChange = 5
        Me.hsbEgo2.TabIndex = 108
        '
        'txtEgo4
        '
        Me.txtEgo4.BackColor = System.Drawing.SystemColors.Window
        Me.txtEgo4.Location = New System.Drawing.Point(663, 484)
        Me.txtEgo4.Name = "txtEgo4"
        Me.txtEgo4.Size = New System.Drawing.Size(36, 20)
        Me.txtEgo4.TabIndex = 110
        Me.txtEgo4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtAlter4
        '
        Me.txtAlter4.BackColor = System.Drawing.SystemColors.Window
        Me.txtAlter4.Location = New System.Drawing.Point(734, 484)
        Me.txtAlter4.Name = "txtAlter4"
        Me.txtAlter4.Size = New System.Drawing.Size(36, 20)
        Me.txtAlter4.TabIndex = 116
        Me.txtAlter4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtAlter3
        '
        Me.txtAlter3.BackColor = System.Drawing.SystemColors.Window
        Me.txtAlter3.Location = New System.Drawing.Point(734, 460)
        Me.txtAlter3.Name = "txtAlter3"
        Me.txtAlter3.Size = New System.Drawing.Size(36, 20)
        Me.txtAlter3.TabIndex = 115
        Me.txtAlter3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'hsbEgo4
        '
        Me.hsbEgo4.Location = New System.Drawing.Point(647, 483)
        Me.hsbEgo4.Maximum = 109
        Me.hsbEgo4.Name = "hsbEgo4"
        Me.hsbEgo4.Size = New System.Drawing.Size(69, 21)
        Me.hsbEgo4.SmallChange = 5
        Me.hsbEgo4.TabIndex = 114
        '
        'txtAlter2
        '
        Me.txtAlter2.BackColor = System.Drawing.SystemColors.Window
        Me.txtAlter2.Location = New System.Drawing.Point(734, 239)
        Me.txtAlter2.Name = "txtAlter2"
        Me.txtAlter2.Size = New System.Drawing.Size(36, 20)
        Me.txtAlter2.TabIndex = 113
        Me.txtAlter2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'hsbEgo3
        '
        Me.hsbEgo3.Location = New System.Drawing.Point(647, 459)
        Me.hsbEgo3.Maximum = 109
        Me.hsbEgo3.Name = "hsbEgo3"
        Me.hsbEgo3.Size = New System.Drawing.Size(69, 21)
        Me.hsbEgo3.SmallChange = 5
        Me.hsbEgo3.TabIndex = 112
        '
        'txtAlter1
        '
        Me.txtAlter1.BackColor = System.Drawing.SystemColors.Window
        Me.txtAlter1.Location = New System.Drawing.Point(734, 215)
        Me.txtAlter1.Name = "txtAlter1"
        Me.txtAlter1.Size = New System.Drawing.Size(36, 20)
        Me.txtAlter1.TabIndex = 111
        Me.txtAlter1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFx4
        '
        Me.txtFx4.Location = New System.Drawing.Point(513, 484)
        Me.txtFx4.Name = "txtFx4"
        Me.txtFx4.Size = New System.Drawing.Size(36, 20)
        Me.txtFx4.TabIndex = 54
        Me.txtFx4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFx3
        '
        Me.txtFx3.Location = New System.Drawing.Point(513, 460)
        Me.txtFx3.Name = "txtFx3"
        Me.txtFx3.Size = New System.Drawing.Size(36, 20)
        Me.txtFx3.TabIndex = 53
        Me.txtFx3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'hsbAlter4
        '
        Me.hsbAlter4.Location = New System.Drawing.Point(718, 483)
        Me.hsbAlter4.Maximum = 109
        Me.hsbAlter4.Name = "hsbAlter4"
        Me.hsbAlter4.Size = New System.Drawing.Size(69, 21)
        Me.hsbAlter4.SmallChange = 5
        Me.hsbAlter4.TabIndex = 126
        '
        'txtFx2
        '
        Me.txtFx2.Location = New System.Drawing.Point(513, 239)
        Me.txtFx2.Name = "txtFx2"
        Me.txtFx2.Size = New System.Drawing.Size(36, 20)
        Me.txtFx2.TabIndex = 52
        Me.txtFx2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'hsbAlter3
        '
        Me.hsbAlter3.Location = New System.Drawing.Point(718, 459)
        Me.hsbAlter3.Maximum = 109
        Me.hsbAlter3.Name = "hsbAlter3"
        Me.hsbAlter3.Size = New System.Drawing.Size(69, 21)
        Me.hsbAlter3.SmallChange = 5
        Me.hsbAlter3.TabIndex = 124
        '
        'txtFx1
        '
        Me.txtFx1.Location = New System.Drawing.Point(513, 215)
        Me.txtFx1.Name = "txtFx1"
        Me.txtFx1.Size = New System.Drawing.Size(36, 20)
        Me.txtFx1.TabIndex = 51
        Me.txtFx1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtEquity4
        '
        Me.txtEquity4.BackColor = System.Drawing.SystemColors.Window
        Me.txtEquity4.Location = New System.Drawing.Point(792, 484)
        Me.txtEquity4.Name = "txtEquity4"
        Me.txtEquity4.Size = New System.Drawing.Size(36, 20)
        Me.txtEquity4.TabIndex = 122
        Me.txtEquity4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtEquity3
        '
        Me.txtEquity3.BackColor = System.Drawing.SystemColors.Window
        Me.txtEquity3.Location = New System.Drawing.Point(792, 460)
        Me.txtEquity3.Name = "txtEquity3"
        Me.txtEquity3.Size = New System.Drawing.Size(36, 20)
        Me.txtEquity3.TabIndex = 121
        Me.txtEquity3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'hsbAlter2
        '
        Me.hsbAlter2.Location = New System.Drawing.Point(718, 238)
        Me.hsbAlter2.Maximum = 109
        Me.hsbAlter2.Name = "hsbAlter2"
        Me.hsbAlter2.Size = New System.Drawing.Size(69, 21)
        Me.hsbAlter2.SmallChange = 5
        Me.hsbAlter2.TabIndex = 120
        '
        'txtEquity2
        '
        Me.txtEquity2.BackColor = System.Drawing.SystemColors.Window
        Me.txtEquity2.Location = New System.Drawing.Point(792, 239)
        Me.txtEquity2.Name = "txtEquity2"
        Me.txtEquity2.Size = New System.Drawing.Size(36, 20)
        Me.txtEquity2.TabIndex = 119
        Me.txtEquity2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'hsbAlter1
        '
        Me.hsbAlter1.Location = New System.Drawing.Point(718, 214)
        Me.hsbAlter1.Maximum = 109
        Me.hsbAlter1.Name = "hsbAlter1"
        Me.hsbAlter1.Size = New System.Drawing.Size(69, 21)
        Me.hsbAlter1.SmallChange = 5
        Me.hsbAlter1.TabIndex = 118
        '
        'txtEquity1
        '
        Me.txtEquity1.BackColor = System.Drawing.SystemColors.Window
        Me.txtEquity1.Location = New System.Drawing.Point(792, 215)
        Me.txtEquity1.Name = "txtEquity1"
        Me.txtEquity1.Size = New System.Drawing.Size(36, 20)
        Me.txtEquity1.TabIndex = 117
        Me.txtEquity1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(527, 155)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(252, 13)
        Me.Label1.TabIndex = 129
        Me.Label1.Text = "^ Juego ""objetivo"", con pagos materiales ^"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(563, 405)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(183, 13)
        Me.Label2.TabIndex = 130
        Me.Label2.Text = "^ Game as seen by P1 (rows) ^"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(553, 650)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(203, 13)
        Me.Label3.TabIndex = 131
        Me.Label3.Text = "^ Game as seen by P2 (columns) ^"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdWorld
        '
        Me.cmdWorld.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWorld.Location = New System.Drawing.Point(399, 405)
        Me.cmdWorld.Name = "cmdWorld"
        Me.cmdWorld.Size = New System.Drawing.Size(60, 45)
        Me.cmdWorld.TabIndex = 182
        Me.cmdWorld.Text = "World"
        Me.cmdWorld.UseVisualStyleBackColor = True
        '
        'lblSigno1
        '
        Me.lblSigno1.AutoSize = True
        Me.lblSigno1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSigno1.Location = New System.Drawing.Point(631, 217)
        Me.lblSigno1.Name = "lblSigno1"
        Me.lblSigno1.Size = New System.Drawing.Size(16, 16)
        Me.lblSigno1.TabIndex = 186
        Me.lblSigno1.Text = "+"
        Me.lblSigno1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSigno2
        '
        Me.lblSigno2.AutoSize = True
        Me.lblSigno2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSigno2.Location = New System.Drawing.Point(631, 241)
        Me.lblSigno2.Name = "lblSigno2"
        Me.lblSigno2.Size = New System.Drawing.Size(16, 16)
        Me.lblSigno2.TabIndex = 187
        Me.lblSigno2.Text = "+"
        Me.lblSigno2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSigno3
        '
        Me.lblSigno3.AutoSize = True
        Me.lblSigno3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSigno3.Location = New System.Drawing.Point(631, 462)
        Me.lblSigno3.Name = "lblSigno3"
        Me.lblSigno3.Size = New System.Drawing.Size(16, 16)
        Me.lblSigno3.TabIndex = 188
        Me.lblSigno3.Text = "+"
        Me.lblSigno3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSigno4
        '
        Me.lblSigno4.AutoSize = True
        Me.lblSigno4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSigno4.Location = New System.Drawing.Point(631, 486)
        Me.lblSigno4.Name = "lblSigno4"
        Me.lblSigno4.Size = New System.Drawing.Size(16, 16)
        Me.lblSigno4.TabIndex = 189
        Me.lblSigno4.Text = "+"
        Me.lblSigno4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtGrado1
        '
        Me.txtGrado1.BackColor = System.Drawing.SystemColors.Window
        Me.txtGrado1.Location = New System.Drawing.Point(569, 215)
        Me.txtGrado1.Name = "txtGrado1"
        Me.txtGrado1.Size = New System.Drawing.Size(36, 20)
        Me.txtGrado1.TabIndex = 190
        Me.txtGrado1.Text = "1"
        Me.txtGrado1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtGrado4
        '
        Me.txtGrado4.BackColor = System.Drawing.SystemColors.Window
        Me.txtGrado4.Location = New System.Drawing.Point(569, 484)
        Me.txtGrado4.Name = "txtGrado4"
        Me.txtGrado4.Size = New System.Drawing.Size(36, 20)
        Me.txtGrado4.TabIndex = 195
        Me.txtGrado4.Text = "1"
        Me.txtGrado4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtGrado3
        '
        Me.txtGrado3.BackColor = System.Drawing.SystemColors.Window
        Me.txtGrado3.Location = New System.Drawing.Point(569, 460)
        Me.txtGrado3.Name = "txtGrado3"
        Me.txtGrado3.Size = New System.Drawing.Size(36, 20)
        Me.txtGrado3.TabIndex = 194
        Me.txtGrado3.Text = "1"
        Me.txtGrado3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtGrado2
        '
        Me.txtGrado2.BackColor = System.Drawing.SystemColors.Window
        Me.txtGrado2.Location = New System.Drawing.Point(569, 239)
        Me.txtGrado2.Name = "txtGrado2"
        Me.txtGrado2.Size = New System.Drawing.Size(36, 20)
        Me.txtGrado2.TabIndex = 192
        Me.txtGrado2.Text = "1"
        Me.txtGrado2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'hsbGrado1
        '
        Me.hsbGrado1.CausesValidation = False
        Me.hsbGrado1.Location = New System.Drawing.Point(553, 214)
        Me.hsbGrado1.Maximum = 109
        Me.hsbGrado1.Name = "hsbGrado1"
        Me.hsbGrado1.Size = New System.Drawing.Size(69, 21)
        Me.hsbGrado1.SmallChange = 10
        Me.hsbGrado1.TabIndex = 191
        Me.hsbGrado1.Value = 100
        '
        'hsbGrado2
        '
        Me.hsbGrado2.Location = New System.Drawing.Point(553, 238)
        Me.hsbGrado2.Maximum = 109
        Me.hsbGrado2.Name = "hsbGrado2"
        Me.hsbGrado2.Size = New System.Drawing.Size(69, 21)
        Me.hsbGrado2.SmallChange = 10
        Me.hsbGrado2.TabIndex = 193
        Me.hsbGrado2.Value = 100
        '
        'hsbGrado3
        '
        Me.hsbGrado3.Location = New System.Drawing.Point(553, 459)
        Me.hsbGrado3.Maximum = 109
        Me.hsbGrado3.Name = "hsbGrado3"
        Me.hsbGrado3.Size = New System.Drawing.Size(69, 21)
        Me.hsbGrado3.SmallChange = 10
        Me.hsbGrado3.TabIndex = 196
        Me.hsbGrado3.Value = 100
        '
        'hsbGrado4
        '
        Me.hsbGrado4.Location = New System.Drawing.Point(553, 483)
        Me.hsbGrado4.Maximum = 109
        Me.hsbGrado4.Name = "hsbGrado4"
        Me.hsbGrado4.Size = New System.Drawing.Size(69, 21)
        Me.hsbGrado4.SmallChange = 10
        Me.hsbGrado4.TabIndex = 197
        Me.hsbGrado4.Value = 100
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(511, 197)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(319, 13)
        Me.Label4.TabIndex = 198
        Me.Label4.Text = "   ID      Ideal Aim             Ego            Alter       Equity"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(510, 443)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(319, 13)
        Me.Label5.TabIndex = 199
        Me.Label5.Text = "   ID      Ideal Aim             Ego            Alter       Equity"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkMaterialCarOrd)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 500)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(88, 116)
        Me.GroupBox1.TabIndex = 200
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Pay offs"
        '
        'chkMaterialCarOrd
        '
        Me.chkMaterialCarOrd.Location = New System.Drawing.Point(15, 79)
        Me.chkMaterialCarOrd.Name = "chkMaterialCarOrd"
        Me.chkMaterialCarOrd.Size = New System.Drawing.Size(67, 35)
        Me.chkMaterialCarOrd.TabIndex = 503
        Me.chkMaterialCarOrd.Text = "Material ordinal"
        Me.chkMaterialCarOrd.UseVisualStyleBackColor = True
        Me.chkMaterialCarOrd.Visible = False
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Location = New System.Drawing.Point(15, 38)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(58, 17)
        Me.RadioButton2.TabIndex = 186
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Ordinal"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(15, 18)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(63, 17)
        Me.RadioButton1.TabIndex = 185
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Cardinal"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkTransparencia)
        Me.GroupBox2.Controls.Add(Me.RadioButton5)
        Me.GroupBox2.Controls.Add(Me.RadioButton4)
        Me.GroupBox2.Controls.Add(Me.RadioButton3)
        Me.GroupBox2.Location = New System.Drawing.Point(101, 500)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(119, 116)
        Me.GroupBox2.TabIndex = 201
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Order"
        '
        'chkTransparencia
        '
        Me.chkTransparencia.Location = New System.Drawing.Point(10, 81)
        Me.chkTransparencia.Name = "chkTransparencia"
        Me.chkTransparencia.Size = New System.Drawing.Size(79, 33)
        Me.chkTransparencia.TabIndex = 463
        Me.chkTransparencia.Text = "Complete information"
        Me.chkTransparencia.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkTransparencia.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(10, 58)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(100, 17)
        Me.RadioButton5.TabIndex = 2
        Me.RadioButton5.Text = "2 - C moves first"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(10, 38)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(101, 17)
        Me.RadioButton4.TabIndex = 1
        Me.RadioButton4.Text = "1 - R moves first"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Checked = True
        Me.RadioButton3.Location = New System.Drawing.Point(10, 18)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(103, 17)
        Me.RadioButton3.TabIndex = 0
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "0 - Simultaneous"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'chkMaximizer1
        '
        Me.chkMaximizer1.AutoSize = True
        Me.chkMaximizer1.Checked = True
        Me.chkMaximizer1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMaximizer1.Location = New System.Drawing.Point(464, 218)
        Me.chkMaximizer1.Name = "chkMaximizer1"
        Me.chkMaximizer1.Size = New System.Drawing.Size(49, 17)
        Me.chkMaximizer1.TabIndex = 202
        Me.chkMaximizer1.Text = "Max."
        Me.chkMaximizer1.UseVisualStyleBackColor = True
        '
        'chkMaximizer2
        '
        Me.chkMaximizer2.AutoSize = True
        Me.chkMaximizer2.Checked = True
        Me.chkMaximizer2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMaximizer2.Location = New System.Drawing.Point(464, 242)
        Me.chkMaximizer2.Name = "chkMaximizer2"
        Me.chkMaximizer2.Size = New System.Drawing.Size(49, 17)
        Me.chkMaximizer2.TabIndex = 203
        Me.chkMaximizer2.Text = "Max."
        Me.chkMaximizer2.UseVisualStyleBackColor = True
        '
        'chkMaximizer4
        '
        Me.chkMaximizer4.AutoSize = True
        Me.chkMaximizer4.Checked = True
        Me.chkMaximizer4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMaximizer4.Location = New System.Drawing.Point(464, 487)
        Me.chkMaximizer4.Name = "chkMaximizer4"
        Me.chkMaximizer4.Size = New System.Drawing.Size(49, 17)
        Me.chkMaximizer4.TabIndex = 205
        Me.chkMaximizer4.Text = "Max."
        Me.chkMaximizer4.UseVisualStyleBackColor = True
        '
        'chkMaximizer3
        '
        Me.chkMaximizer3.AutoSize = True
        Me.chkMaximizer3.Checked = True
        Me.chkMaximizer3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMaximizer3.Location = New System.Drawing.Point(464, 463)
        Me.chkMaximizer3.Name = "chkMaximizer3"
        Me.chkMaximizer3.Size = New System.Drawing.Size(49, 17)
        Me.chkMaximizer3.TabIndex = 204
        Me.chkMaximizer3.Text = "Max."
        Me.chkMaximizer3.UseVisualStyleBackColor = True
        '
        'chkMaximizer6
        '
        Me.chkMaximizer6.AutoSize = True
        Me.chkMaximizer6.Location = New System.Drawing.Point(9, 654)
        Me.chkMaximizer6.Name = "chkMaximizer6"
        Me.chkMaximizer6.Size = New System.Drawing.Size(49, 17)
        Me.chkMaximizer6.TabIndex = 277
        Me.chkMaximizer6.Text = "Max."
        Me.chkMaximizer6.UseVisualStyleBackColor = True
        Me.chkMaximizer6.Visible = False
        '
        'chkMaximizer5
        '
        Me.chkMaximizer5.AutoSize = True
        Me.chkMaximizer5.Location = New System.Drawing.Point(9, 218)
        Me.chkMaximizer5.Name = "chkMaximizer5"
        Me.chkMaximizer5.Size = New System.Drawing.Size(49, 17)
        Me.chkMaximizer5.TabIndex = 276
        Me.chkMaximizer5.Text = "Max."
        Me.chkMaximizer5.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(58, 197)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(320, 13)
        Me.Label7.TabIndex = 275
        Me.Label7.Text = " w ID     Ideal Aim             Ego            Alter       Equity"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtGrado5
        '
        Me.txtGrado5.Enabled = False
        Me.txtGrado5.Location = New System.Drawing.Point(116, 215)
        Me.txtGrado5.Name = "txtGrado5"
        Me.txtGrado5.Size = New System.Drawing.Size(36, 20)
        Me.txtGrado5.TabIndex = 271
        Me.txtGrado5.Text = "1"
        Me.txtGrado5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtGrado6
        '
        Me.txtGrado6.Location = New System.Drawing.Point(116, 651)
        Me.txtGrado6.Name = "txtGrado6"
        Me.txtGrado6.Size = New System.Drawing.Size(36, 20)
        Me.txtGrado6.TabIndex = 273
        Me.txtGrado6.Text = "1"
        Me.txtGrado6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtGrado6.Visible = False
        '
        'hsbGrado5
        '
        Me.hsbGrado5.CausesValidation = False
        Me.hsbGrado5.Location = New System.Drawing.Point(100, 214)
        Me.hsbGrado5.Maximum = 109
        Me.hsbGrado5.Name = "hsbGrado5"
        Me.hsbGrado5.Size = New System.Drawing.Size(69, 21)
        Me.hsbGrado5.SmallChange = 10
        Me.hsbGrado5.TabIndex = 272
        Me.hsbGrado5.Value = 100
        '
        'hsbGrado6
        '
        Me.hsbGrado6.Location = New System.Drawing.Point(100, 650)
        Me.hsbGrado6.Maximum = 109
        Me.hsbGrado6.Name = "hsbGrado6"
        Me.hsbGrado6.Size = New System.Drawing.Size(69, 21)
        Me.hsbGrado6.SmallChange = 10
        Me.hsbGrado6.TabIndex = 274
        Me.hsbGrado6.Value = 100
        Me.hsbGrado6.Visible = False
        '
        'lblSigno6
        '
        Me.lblSigno6.AutoSize = True
        Me.lblSigno6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSigno6.Location = New System.Drawing.Point(178, 653)
        Me.lblSigno6.Name = "lblSigno6"
        Me.lblSigno6.Size = New System.Drawing.Size(16, 16)
        Me.lblSigno6.TabIndex = 270
        Me.lblSigno6.Text = "+"
        Me.lblSigno6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSigno6.Visible = False
        '
        'lblSigno5
        '
        Me.lblSigno5.AutoSize = True
        Me.lblSigno5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSigno5.Location = New System.Drawing.Point(178, 217)
        Me.lblSigno5.Name = "lblSigno5"
        Me.lblSigno5.Size = New System.Drawing.Size(16, 16)
        Me.lblSigno5.TabIndex = 269
        Me.lblSigno5.Text = "+"
        Me.lblSigno5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtEgo5
        '
        Me.txtEgo5.Location = New System.Drawing.Point(210, 215)
        Me.txtEgo5.Name = "txtEgo5"
        Me.txtEgo5.Size = New System.Drawing.Size(36, 20)
        Me.txtEgo5.TabIndex = 259
        Me.txtEgo5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFx6
        '
        Me.txtFx6.Location = New System.Drawing.Point(60, 651)
        Me.txtFx6.Name = "txtFx6"
        Me.txtFx6.Size = New System.Drawing.Size(36, 20)
        Me.txtFx6.TabIndex = 258
        Me.txtFx6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtFx6.Visible = False
        '
        'txtFx5
        '
        Me.txtFx5.Location = New System.Drawing.Point(60, 215)
        Me.txtFx5.Name = "txtFx5"
        Me.txtFx5.Size = New System.Drawing.Size(36, 20)
        Me.txtFx5.TabIndex = 257
        Me.txtFx5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtEquity6
        '
        Me.txtEquity6.Location = New System.Drawing.Point(339, 651)
        Me.txtEquity6.Name = "txtEquity6"
        Me.txtEquity6.Size = New System.Drawing.Size(36, 20)
        Me.txtEquity6.TabIndex = 267
        Me.txtEquity6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtEquity6.Visible = False
        '
        'txtEquity5
        '
        Me.txtEquity5.Location = New System.Drawing.Point(339, 215)
        Me.txtEquity5.Name = "txtEquity5"
        Me.txtEquity5.Size = New System.Drawing.Size(36, 20)
        Me.txtEquity5.TabIndex = 265
        Me.txtEquity5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtAlter6
        '
        Me.txtAlter6.Location = New System.Drawing.Point(281, 651)
        Me.txtAlter6.Name = "txtAlter6"
        Me.txtAlter6.Size = New System.Drawing.Size(36, 20)
        Me.txtAlter6.TabIndex = 264
        Me.txtAlter6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtAlter6.Visible = False
        '
        'txtAlter5
        '
        Me.txtAlter5.Location = New System.Drawing.Point(281, 215)
        Me.txtAlter5.Name = "txtAlter5"
        Me.txtAlter5.Size = New System.Drawing.Size(36, 20)
        Me.txtAlter5.TabIndex = 263
        Me.txtAlter5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtEgo6
        '
        Me.txtEgo6.Location = New System.Drawing.Point(210, 651)
        Me.txtEgo6.Name = "txtEgo6"
        Me.txtEgo6.Size = New System.Drawing.Size(36, 20)
        Me.txtEgo6.TabIndex = 261
        Me.txtEgo6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtEgo6.Visible = False
        '
        'hsbEgo5
        '
        Me.hsbEgo5.CausesValidation = False
        Me.hsbEgo5.Location = New System.Drawing.Point(194, 214)
        Me.hsbEgo5.Maximum = 109
        Me.hsbEgo5.Name = "hsbEgo5"
        Me.hsbEgo5.Size = New System.Drawing.Size(69, 21)
        Me.hsbEgo5.SmallChange = 5
        Me.hsbEgo5.TabIndex = 260
        '
        'hsbEgo6
        '
        Me.hsbEgo6.Location = New System.Drawing.Point(194, 650)
        Me.hsbEgo6.Maximum = 109
        Me.hsbEgo6.Name = "hsbEgo6"
        Me.hsbEgo6.Size = New System.Drawing.Size(69, 21)
        Me.hsbEgo6.SmallChange = 5
        Me.hsbEgo6.TabIndex = 262
        Me.hsbEgo6.Visible = False
        '
        'hsbAlter5
        '
        Me.hsbAlter5.Location = New System.Drawing.Point(265, 214)
        Me.hsbAlter5.Maximum = 109
        Me.hsbAlter5.Name = "hsbAlter5"
        Me.hsbAlter5.Size = New System.Drawing.Size(69, 21)
        Me.hsbAlter5.SmallChange = 5
        Me.hsbAlter5.TabIndex = 266
        '
        'hsbAlter6
        '
        Me.hsbAlter6.Location = New System.Drawing.Point(265, 650)
        Me.hsbAlter6.Maximum = 109
        Me.hsbAlter6.Name = "hsbAlter6"
        Me.hsbAlter6.Size = New System.Drawing.Size(69, 21)
        Me.hsbAlter6.SmallChange = 5
        Me.hsbAlter6.TabIndex = 268
        Me.hsbAlter6.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(91, 405)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(216, 13)
        Me.Label14.TabIndex = 400
        Me.Label14.Text = "^ Game as seen by P3 (evaluation) ^"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DataGridView0
        '
        Me.DataGridView0.AllowUserToAddRows = False
        Me.DataGridView0.AllowUserToDeleteRows = False
        Me.DataGridView0.AllowUserToResizeColumns = False
        Me.DataGridView0.AllowUserToResizeRows = False
        Me.DataGridView0.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView0.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView0.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView0.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Numero, Me.Nombre, Me.Frecuencia, Me.Simultaneo, Me.A_igual_B, Me.A_diferente_B})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView0.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView0.EnableHeadersVisualStyles = False
        Me.DataGridView0.Location = New System.Drawing.Point(9, 21)
        Me.DataGridView0.Margin = New System.Windows.Forms.Padding(0)
        Me.DataGridView0.Name = "DataGridView0"
        Me.DataGridView0.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridView0.RowHeadersVisible = False
        Me.DataGridView0.RowHeadersWidth = 20
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.NullValue = Nothing
        Me.DataGridView0.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridView0.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridView0.RowTemplate.Height = 10
        Me.DataGridView0.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView0.Size = New System.Drawing.Size(346, 159)
        Me.DataGridView0.TabIndex = 452
        '
        'Numero
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle3.NullValue = Nothing
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Numero.DefaultCellStyle = DataGridViewCellStyle3
        Me.Numero.HeaderText = "#"
        Me.Numero.Name = "Numero"
        Me.Numero.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Numero.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Numero.Width = 25
        '
        'Nombre
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Nombre.DefaultCellStyle = DataGridViewCellStyle4
        Me.Nombre.HeaderText = "Name"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Nombre.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Nombre.Width = 120
        '
        'Frecuencia
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Frecuencia.DefaultCellStyle = DataGridViewCellStyle5
        Me.Frecuencia.HeaderText = "%"
        Me.Frecuencia.Name = "Frecuencia"
        Me.Frecuencia.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Frecuencia.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Frecuencia.Width = 45
        '
        'Simultaneo
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Simultaneo.DefaultCellStyle = DataGridViewCellStyle7
        Me.Simultaneo.HeaderText = "Order"
        Me.Simultaneo.Name = "Simultaneo"
        Me.Simultaneo.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Simultaneo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Simultaneo.Width = 45
        '
        'A_igual_B
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle8.NullValue = Nothing
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.A_igual_B.DefaultCellStyle = DataGridViewCellStyle8
        Me.A_igual_B.HeaderText = "A = B"
        Me.A_igual_B.Name = "A_igual_B"
        Me.A_igual_B.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.A_igual_B.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.A_igual_B.Width = 45
        '
        'A_diferente_B
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.A_diferente_B.DefaultCellStyle = DataGridViewCellStyle9
        Me.A_diferente_B.HeaderText = "A <> B"
        Me.A_diferente_B.Name = "A_diferente_B"
        Me.A_diferente_B.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.A_diferente_B.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.A_diferente_B.Width = 45
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.ColumnHeadersVisible = False
        Me.DataGridView1.Location = New System.Drawing.Point(464, 33)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DataGridView1.Size = New System.Drawing.Size(351, 111)
        Me.DataGridView1.TabIndex = 453
        '
        'lblEquilibrios1
        '
        Me.lblEquilibrios1.AutoSize = True
        Me.lblEquilibrios1.Location = New System.Drawing.Point(424, 267)
        Me.lblEquilibrios1.Name = "lblEquilibrios1"
        Me.lblEquilibrios1.Size = New System.Drawing.Size(13, 13)
        Me.lblEquilibrios1.TabIndex = 454
        Me.lblEquilibrios1.Text = "0"
        Me.lblEquilibrios1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEquilibrios2
        '
        Me.lblEquilibrios2.AutoSize = True
        Me.lblEquilibrios2.Location = New System.Drawing.Point(424, 510)
        Me.lblEquilibrios2.Name = "lblEquilibrios2"
        Me.lblEquilibrios2.Size = New System.Drawing.Size(13, 13)
        Me.lblEquilibrios2.TabIndex = 455
        Me.lblEquilibrios2.Text = "0"
        Me.lblEquilibrios2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkPayOffDominant1
        '
        Me.chkPayOffDominant1.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.chkPayOffDominant1.Location = New System.Drawing.Point(401, 283)
        Me.chkPayOffDominant1.Name = "chkPayOffDominant1"
        Me.chkPayOffDominant1.Size = New System.Drawing.Size(60, 70)
        Me.chkPayOffDominant1.TabIndex = 456
        Me.chkPayOffDominant1.Text = "Rule out pay off dominated equilbria"
        Me.chkPayOffDominant1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkPayOffDominant1.UseVisualStyleBackColor = True
        '
        'chkPayOffDominant2
        '
        Me.chkPayOffDominant2.CheckAlign = System.Drawing.ContentAlignment.TopCenter
        Me.chkPayOffDominant2.Location = New System.Drawing.Point(401, 526)
        Me.chkPayOffDominant2.Name = "chkPayOffDominant2"
        Me.chkPayOffDominant2.Size = New System.Drawing.Size(60, 70)
        Me.chkPayOffDominant2.TabIndex = 457
        Me.chkPayOffDominant2.Text = "Rule out pay off dominated equilbria"
        Me.chkPayOffDominant2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkPayOffDominant2.UseVisualStyleBackColor = True
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.AllowUserToResizeColumns = False
        Me.DataGridView2.AllowUserToResizeRows = False
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.ColumnHeadersVisible = False
        Me.DataGridView2.Enabled = False
        Me.DataGridView2.Location = New System.Drawing.Point(464, 266)
        Me.DataGridView2.MultiSelect = False
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.RowHeadersVisible = False
        Me.DataGridView2.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DataGridView2.Size = New System.Drawing.Size(351, 111)
        Me.DataGridView2.TabIndex = 458
        '
        'DataGridView3
        '
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AllowUserToDeleteRows = False
        Me.DataGridView3.AllowUserToResizeColumns = False
        Me.DataGridView3.AllowUserToResizeRows = False
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView3.ColumnHeadersVisible = False
        Me.DataGridView3.Enabled = False
        Me.DataGridView3.Location = New System.Drawing.Point(464, 511)
        Me.DataGridView3.MultiSelect = False
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.RowHeadersVisible = False
        Me.DataGridView3.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DataGridView3.Size = New System.Drawing.Size(351, 111)
        Me.DataGridView3.TabIndex = 459
        '
        'cmdSeleccionar
        '
        Me.cmdSeleccionar.Location = New System.Drawing.Point(727, 4)
        Me.cmdSeleccionar.Name = "cmdSeleccionar"
        Me.cmdSeleccionar.Size = New System.Drawing.Size(58, 23)
        Me.cmdSeleccionar.TabIndex = 460
        Me.cmdSeleccionar.Text = "Select"
        Me.cmdSeleccionar.UseVisualStyleBackColor = True
        '
        'DataGridView4
        '
        Me.DataGridView4.AllowUserToAddRows = False
        Me.DataGridView4.AllowUserToDeleteRows = False
        Me.DataGridView4.AllowUserToResizeColumns = False
        Me.DataGridView4.AllowUserToResizeRows = False
        Me.DataGridView4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView4.ColumnHeadersVisible = False
        Me.DataGridView4.Enabled = False
        Me.DataGridView4.Location = New System.Drawing.Point(9, 266)
        Me.DataGridView4.MultiSelect = False
        Me.DataGridView4.Name = "DataGridView4"
        Me.DataGridView4.RowHeadersVisible = False
        Me.DataGridView4.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DataGridView4.Size = New System.Drawing.Size(351, 111)
        Me.DataGridView4.TabIndex = 463
        '
        'chkEvalPrimerMov
        '
        Me.chkEvalPrimerMov.AutoSize = True
        Me.chkEvalPrimerMov.Enabled = False
        Me.chkEvalPrimerMov.Location = New System.Drawing.Point(9, 430)
        Me.chkEvalPrimerMov.Name = "chkEvalPrimerMov"
        Me.chkEvalPrimerMov.Size = New System.Drawing.Size(167, 17)
        Me.chkEvalPrimerMov.TabIndex = 465
        Me.chkEvalPrimerMov.Text = "See evaluation after 1st move"
        Me.chkEvalPrimerMov.UseVisualStyleBackColor = True
        '
        'lblValoracionF
        '
        Me.lblValoracionF.AutoSize = True
        Me.lblValoracionF.Location = New System.Drawing.Point(25, 450)
        Me.lblValoracionF.Name = "lblValoracionF"
        Me.lblValoracionF.Size = New System.Drawing.Size(81, 13)
        Me.lblValoracionF.TabIndex = 467
        Me.lblValoracionF.Text = "Valuation Rows"
        '
        'lblValoracionC
        '
        Me.lblValoracionC.AutoSize = True
        Me.lblValoracionC.Location = New System.Drawing.Point(25, 469)
        Me.lblValoracionC.Name = "lblValoracionC"
        Me.lblValoracionC.Size = New System.Drawing.Size(74, 13)
        Me.lblValoracionC.TabIndex = 468
        Me.lblValoracionC.Text = "Valuation Cols"
        '
        'lblDebug
        '
        Me.lblDebug.AutoSize = True
        Me.lblDebug.Location = New System.Drawing.Point(789, 7)
        Me.lblDebug.Name = "lblDebug"
        Me.lblDebug.Size = New System.Drawing.Size(74, 13)
        Me.lblDebug.TabIndex = 488
        Me.lblDebug.Text = "lblDebug F - C"
        Me.lblDebug.Visible = False
        '
        'hsbAtributosJuego
        '
        Me.hsbAtributosJuego.LargeChange = 1
        Me.hsbAtributosJuego.Location = New System.Drawing.Point(200, 3)
        Me.hsbAtributosJuego.Maximum = 5
        Me.hsbAtributosJuego.Name = "hsbAtributosJuego"
        Me.hsbAtributosJuego.Size = New System.Drawing.Size(134, 17)
        Me.hsbAtributosJuego.TabIndex = 489
        '
        'chkParticipa
        '
        Me.chkParticipa.AutoSize = True
        Me.chkParticipa.Location = New System.Drawing.Point(170, 4)
        Me.chkParticipa.Name = "chkParticipa"
        Me.chkParticipa.Size = New System.Drawing.Size(15, 14)
        Me.chkParticipa.TabIndex = 491
        Me.chkParticipa.UseVisualStyleBackColor = True
        '
        'lblParticipaTotal
        '
        Me.lblParticipaTotal.Location = New System.Drawing.Point(156, 184)
        Me.lblParticipaTotal.Name = "lblParticipaTotal"
        Me.lblParticipaTotal.Size = New System.Drawing.Size(42, 13)
        Me.lblParticipaTotal.TabIndex = 492
        Me.lblParticipaTotal.Text = "100"
        Me.lblParticipaTotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblJuego0
        '
        Me.lblJuego0.AutoSize = True
        Me.lblJuego0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJuego0.Location = New System.Drawing.Point(35, 6)
        Me.lblJuego0.Name = "lblJuego0"
        Me.lblJuego0.Size = New System.Drawing.Size(61, 13)
        Me.lblJuego0.TabIndex = 493
        Me.lblJuego0.Text = "lblJuego0"
        '
        'cmdReadFxControl
        '
        Me.cmdReadFxControl.ForeColor = System.Drawing.Color.Red
        Me.cmdReadFxControl.Location = New System.Drawing.Point(7, 239)
        Me.cmdReadFxControl.Name = "cmdReadFxControl"
        Me.cmdReadFxControl.Size = New System.Drawing.Size(25, 21)
        Me.cmdReadFxControl.TabIndex = 494
        Me.cmdReadFxControl.Text = "R"
        Me.cmdReadFxControl.UseVisualStyleBackColor = True
        '
        'cmdWriteFxControl
        '
        Me.cmdWriteFxControl.ForeColor = System.Drawing.Color.Red
        Me.cmdWriteFxControl.Location = New System.Drawing.Point(33, 239)
        Me.cmdWriteFxControl.Name = "cmdWriteFxControl"
        Me.cmdWriteFxControl.Size = New System.Drawing.Size(25, 21)
        Me.cmdWriteFxControl.TabIndex = 495
        Me.cmdWriteFxControl.Text = "W"
        Me.cmdWriteFxControl.UseVisualStyleBackColor = True
        '
        'chkLinkedGame
        '
        Me.chkLinkedGame.Location = New System.Drawing.Point(363, 17)
        Me.chkLinkedGame.Name = "chkLinkedGame"
        Me.chkLinkedGame.Size = New System.Drawing.Size(59, 33)
        Me.chkLinkedGame.TabIndex = 496
        Me.chkLinkedGame.Text = "Linked Games"
        Me.chkLinkedGame.UseVisualStyleBackColor = True
        Me.chkLinkedGame.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 630)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(190, 13)
        Me.Label6.TabIndex = 497
        Me.Label6.Text = "© Jane Sample, 1999 - 2024"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(391, 177)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(61, 33)
        Me.Label8.TabIndex = 498
        Me.Label8.Text = "Sello gato 04.05.2020"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label8.Visible = False
        '
        'cmdSaveGames
        '
        Me.cmdSaveGames.Location = New System.Drawing.Point(363, 122)
        Me.cmdSaveGames.Name = "cmdSaveGames"
        Me.cmdSaveGames.Size = New System.Drawing.Size(96, 24)
        Me.cmdSaveGames.TabIndex = 499
        Me.cmdSaveGames.Text = "Save games"
        Me.cmdSaveGames.UseVisualStyleBackColor = True
        '
        'lblDebugLeave
        '
        Me.lblDebugLeave.AutoSize = True
        Me.lblDebugLeave.Location = New System.Drawing.Point(308, 610)
        Me.lblDebugLeave.Name = "lblDebugLeave"
        Me.lblDebugLeave.Size = New System.Drawing.Size(79, 13)
        Me.lblDebugLeave.TabIndex = 501
        Me.lblDebugLeave.Text = "lblDebugLeave"
        Me.lblDebugLeave.Visible = False
        '
        'lblDebugEndEdit
        '
        Me.lblDebugEndEdit.AutoSize = True
        Me.lblDebugEndEdit.Location = New System.Drawing.Point(301, 632)
        Me.lblDebugEndEdit.Name = "lblDebugEndEdit"
        Me.lblDebugEndEdit.Size = New System.Drawing.Size(86, 13)
        Me.lblDebugEndEdit.TabIndex = 502
        Me.lblDebugEndEdit.Text = "lblDebugEndEdit"
        Me.lblDebugEndEdit.Visible = False
        '
        'lblJuego0_2
        '
        Me.lblJuego0_2.AutoSize = True
        Me.lblJuego0_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJuego0_2.Location = New System.Drawing.Point(505, 6)
        Me.lblJuego0_2.Name = "lblJuego0_2"
        Me.lblJuego0_2.Size = New System.Drawing.Size(75, 13)
        Me.lblJuego0_2.TabIndex = 503
        Me.lblJuego0_2.Text = "lblJuego0_2"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(182, 433)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(108, 64)
        Me.Label9.TabIndex = 504
        Me.Label9.Text = "<- Por favor lee el comentario que dice ""Obsérvese que hay tres condiciones"""
        Me.Label9.Visible = False
        '
        'hsbAsignarJuego
        '
        Me.hsbAsignarJuego.Cursor = System.Windows.Forms.Cursors.Default
        Me.hsbAsignarJuego.LargeChange = 1
        Me.hsbAsignarJuego.Location = New System.Drawing.Point(380, 98)
        Me.hsbAsignarJuego.Maximum = 10
        Me.hsbAsignarJuego.Minimum = 1
        Me.hsbAsignarJuego.Name = "hsbAsignarJuego"
        Me.hsbAsignarJuego.Size = New System.Drawing.Size(62, 17)
        Me.hsbAsignarJuego.TabIndex = 506
        Me.hsbAsignarJuego.Value = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(59, 243)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(135, 13)
        Me.Label10.TabIndex = 507
        Me.Label10.Text = "User's / Player's evaluation"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(823, 32)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(39, 90)
        Me.Label11.TabIndex = 508
        Me.Label11.Text = "^ celda que acaba de dejar"
        Me.Label11.Visible = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(311, 573)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(76, 31)
        Me.Button3.TabIndex = 509
        Me.Button3.Text = "Test 3 telita"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'cmdAsignarJuego
        '
        Me.cmdAsignarJuego.Location = New System.Drawing.Point(363, 72)
        Me.cmdAsignarJuego.Name = "cmdAsignarJuego"
        Me.cmdAsignarJuego.Size = New System.Drawing.Size(96, 24)
        Me.cmdAsignarJuego.TabIndex = 510
        Me.cmdAsignarJuego.Text = "<- assign to # 0"
        Me.cmdAsignarJuego.UseVisualStyleBackColor = True
        '
        'chkSoloPrimeraDeon
        '
        Me.chkSoloPrimeraDeon.AutoSize = True
        Me.chkSoloPrimeraDeon.Checked = True
        Me.chkSoloPrimeraDeon.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSoloPrimeraDeon.Location = New System.Drawing.Point(226, 518)
        Me.chkSoloPrimeraDeon.Name = "chkSoloPrimeraDeon"
        Me.chkSoloPrimeraDeon.Size = New System.Drawing.Size(97, 17)
        Me.chkSoloPrimeraDeon.TabIndex = 512
        Me.chkSoloPrimeraDeon.Text = "Only 1st deont."
        Me.chkSoloPrimeraDeon.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(430, 218)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(21, 13)
        Me.Label12.TabIndex = 513
        Me.Label12.Text = "u1"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(430, 242)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(21, 13)
        Me.Label13.TabIndex = 514
        Me.Label13.Text = "v1"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(430, 487)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(21, 13)
        Me.Label15.TabIndex = 516
        Me.Label15.Text = "u2"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(430, 463)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(21, 13)
        Me.Label16.TabIndex = 515
        Me.Label16.Text = "v2"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Teal
        Me.Label17.Location = New System.Drawing.Point(467, 153)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(59, 15)
        Me.Label17.TabIndex = 517
        Me.Label17.Text = "Matrix 0"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Teal
        Me.Label18.Location = New System.Drawing.Point(467, 403)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(59, 15)
        Me.Label18.TabIndex = 518
        Me.Label18.Text = "Matrix 1"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Teal
        Me.Label19.Location = New System.Drawing.Point(467, 648)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(59, 15)
        Me.Label19.TabIndex = 519
        Me.Label19.Text = "Matrix 2"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Teal
        Me.Label20.Location = New System.Drawing.Point(12, 403)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(59, 15)
        Me.Label20.TabIndex = 520
        Me.Label20.Text = "Matrix 3"
        '
        'lblMetodo1
        '
        Me.lblMetodo1.AutoSize = True
        Me.lblMetodo1.Location = New System.Drawing.Point(226, 538)
        Me.lblMetodo1.Name = "lblMetodo1"
        Me.lblMetodo1.Size = New System.Drawing.Size(49, 13)
        Me.lblMetodo1.TabIndex = 521
        Me.lblMetodo1.Text = "Metodo1"
        Me.lblMetodo1.Visible = False
        '
        'lblMetodo2
        '
        Me.lblMetodo2.AutoSize = True
        Me.lblMetodo2.Location = New System.Drawing.Point(226, 560)
        Me.lblMetodo2.Name = "lblMetodo2"
        Me.lblMetodo2.Size = New System.Drawing.Size(49, 13)
        Me.lblMetodo2.TabIndex = 522
        Me.lblMetodo2.Text = "Metodo2"
        Me.lblMetodo2.Visible = False
        '
        'cmdLoadGames
        '
        Me.cmdLoadGames.Location = New System.Drawing.Point(363, 152)
        Me.cmdLoadGames.Name = "cmdLoadGames"
        Me.cmdLoadGames.Size = New System.Drawing.Size(96, 24)
        Me.cmdLoadGames.TabIndex = 523
        Me.cmdLoadGames.Text = "Load games"
        Me.cmdLoadGames.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(862, 683)
        Me.Controls.Add(Me.cmdLoadGames)
        Me.Controls.Add(Me.lblMetodo2)
        Me.Controls.Add(Me.lblMetodo1)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.chkSoloPrimeraDeon)
        Me.Controls.Add(Me.cmdAsignarJuego)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.hsbAsignarJuego)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblJuego0_2)
        Me.Controls.Add(Me.DataGridView4)
        Me.Controls.Add(Me.DataGridView3)
        Me.Controls.Add(Me.DataGridView2)
        Me.Controls.Add(Me.lblDebugEndEdit)
        Me.Controls.Add(Me.lblDebugLeave)
        Me.Controls.Add(Me.cmdSaveGames)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.chkLinkedGame)
        Me.Controls.Add(Me.cmdWriteFxControl)
        Me.Controls.Add(Me.cmdReadFxControl)
        Me.Controls.Add(Me.lblJuego0)
        Me.Controls.Add(Me.lblParticipaTotal)
        Me.Controls.Add(Me.chkParticipa)
        Me.Controls.Add(Me.hsbAtributosJuego)
        Me.Controls.Add(Me.lblDebug)
        Me.Controls.Add(Me.lblValoracionC)
        Me.Controls.Add(Me.lblValoracionF)
        Me.Controls.Add(Me.chkEvalPrimerMov)
        Me.Controls.Add(Me.cmdSeleccionar)
        Me.Controls.Add(Me.chkPayOffDominant2)
        Me.Controls.Add(Me.chkPayOffDominant1)
        Me.Controls.Add(Me.lblEquilibrios2)
        Me.Controls.Add(Me.lblEquilibrios1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.DataGridView0)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.chkMaximizer6)
        Me.Controls.Add(Me.chkMaximizer5)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtGrado5)
        Me.Controls.Add(Me.txtGrado6)
        Me.Controls.Add(Me.hsbGrado5)
        Me.Controls.Add(Me.hsbGrado6)
        Me.Controls.Add(Me.lblSigno6)
        Me.Controls.Add(Me.lblSigno5)
        Me.Controls.Add(Me.txtEgo5)
        Me.Controls.Add(Me.txtFx6)
        Me.Controls.Add(Me.txtFx5)
        Me.Controls.Add(Me.txtEquity6)
        Me.Controls.Add(Me.txtEquity5)
        Me.Controls.Add(Me.txtAlter6)
        Me.Controls.Add(Me.txtAlter5)
        Me.Controls.Add(Me.txtEgo6)
        Me.Controls.Add(Me.hsbEgo5)
        Me.Controls.Add(Me.hsbEgo6)
        Me.Controls.Add(Me.hsbAlter5)
        Me.Controls.Add(Me.hsbAlter6)
        Me.Controls.Add(Me.chkMaximizer4)
        Me.Controls.Add(Me.chkMaximizer3)
        Me.Controls.Add(Me.chkMaximizer2)
        Me.Controls.Add(Me.chkMaximizer1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtGrado1)
        Me.Controls.Add(Me.txtGrado4)
        Me.Controls.Add(Me.txtGrado3)
        Me.Controls.Add(Me.txtGrado2)
        Me.Controls.Add(Me.hsbGrado1)
        Me.Controls.Add(Me.hsbGrado2)
        Me.Controls.Add(Me.hsbGrado3)
        Me.Controls.Add(Me.hsbGrado4)
        Me.Controls.Add(Me.lblSigno4)
        Me.Controls.Add(Me.lblSigno3)
        Me.Controls.Add(Me.lblSigno2)
        Me.Controls.Add(Me.lblSigno1)
        Me.Controls.Add(Me.cmdWorld)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtEgo1)
        Me.Controls.Add(Me.txtFx4)
        Me.Controls.Add(Me.txtFx3)
        Me.Controls.Add(Me.txtFx2)
        Me.Controls.Add(Me.txtFx1)
        Me.Controls.Add(Me.txtEquity4)
        Me.Controls.Add(Me.txtEquity3)
        Me.Controls.Add(Me.txtEquity2)
        Me.Controls.Add(Me.txtEquity1)
        Me.Controls.Add(Me.txtAlter4)
        Me.Controls.Add(Me.txtAlter3)
        Me.Controls.Add(Me.txtAlter2)
        Me.Controls.Add(Me.txtAlter1)
        Me.Controls.Add(Me.txtEgo4)
        Me.Controls.Add(Me.txtEgo3)
        Me.Controls.Add(Me.txtEgo2)
        Me.Controls.Add(Me.hsbEgo1)
        Me.Controls.Add(Me.lblDimensiones)
        Me.Controls.Add(Me.vsbFilas)
        Me.Controls.Add(Me.hsbColumnas)
        Me.Controls.Add(Me.cmdIntermedios)
        Me.Controls.Add(Me.hsbEgo2)
        Me.Controls.Add(Me.hsbEgo3)
        Me.Controls.Add(Me.hsbEgo4)
        Me.Controls.Add(Me.hsbAlter1)
        Me.Controls.Add(Me.hsbAlter2)
        Me.Controls.Add(Me.hsbAlter3)
        Me.Controls.Add(Me.hsbAlter4)
        Me.Name = "Form1"
        Me.Text = "Principal (2022 C)"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DataGridView0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
