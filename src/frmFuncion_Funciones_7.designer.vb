<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFuncion_Funciones_7
    Inherits System.Windows.Forms.Form

    Private g(4) As System.Drawing.Graphics
    Private bit(4) As System.Drawing.Bitmap
    Private PenEgo As New System.Drawing.Pen(System.Drawing.Color.Red, 3)
    Private PenAlter As New System.Drawing.Pen(System.Drawing.Color.Green, 3)
    Private PenEquity As New System.Drawing.Pen(System.Drawing.Color.Blue, 3)
    Private MiColor As System.Drawing.Color = System.Drawing.SystemColors.Control
    Private EscalaX As Integer = 25
    Private EscalaY As Integer = 20
    Private Etiqueta(21) As System.Windows.Forms.Label
    Private Seleccionadas(4, 9) As Boolean
    Private ValPrevioJugador As Integer = 1
    Private Testito As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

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

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView6 As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblColores As System.Windows.Forms.Label
    Friend WithEvents hsbColor2 As System.Windows.Forms.HScrollBar
    Friend WithEvents hsbColor5 As System.Windows.Forms.HScrollBar
    Friend WithEvents hsbColor0 As System.Windows.Forms.HScrollBar
    Friend WithEvents hsbColor3 As System.Windows.Forms.HScrollBar
    Friend WithEvents lblParticipaTotal As System.Windows.Forms.Label
    Friend WithEvents chkParticipa As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridView5 As System.Windows.Forms.DataGridView
    Friend WithEvents hsbColor1 As System.Windows.Forms.HScrollBar
    Friend WithEvents hsbColor4 As System.Windows.Forms.HScrollBar
    Friend WithEvents lblColorines As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdLoad As System.Windows.Forms.Button
    Friend WithEvents lblDiferentes As System.Windows.Forms.Label
    Friend WithEvents cmdWrite0 As System.Windows.Forms.Button
    Friend WithEvents cmdRead0 As System.Windows.Forms.Button
    Friend WithEvents txtTrigger0 As System.Windows.Forms.TextBox
    Friend WithEvents txtTrigger1 As System.Windows.Forms.TextBox
    Friend WithEvents hsbTrigger0 As System.Windows.Forms.HScrollBar
    Friend WithEvents hsbTrigger1 As System.Windows.Forms.HScrollBar
    Friend WithEvents lblTrigger As System.Windows.Forms.Label
    Friend WithEvents lblSearchType As System.Windows.Forms.Label
    Friend WithEvents chkEvaluaRivalDeEvaluado As System.Windows.Forms.CheckBox
    Friend WithEvents lblDirection As System.Windows.Forms.Label
    Friend WithEvents lblDepth As System.Windows.Forms.Label
    Friend WithEvents txtTipoBusqueda2 As System.Windows.Forms.TextBox
    Friend WithEvents hsbTipoBusqueda2 As System.Windows.Forms.HScrollBar
    Friend WithEvents txtTipoBusqueda0 As System.Windows.Forms.TextBox
    Friend WithEvents txtTipoBusqueda1 As System.Windows.Forms.TextBox
    Friend WithEvents hsbTipoBusqueda0 As System.Windows.Forms.HScrollBar
    Friend WithEvents hsbTipoBusqueda1 As System.Windows.Forms.HScrollBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkMaximizer2 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtJugador As System.Windows.Forms.TextBox
    Friend WithEvents lblEspecie As System.Windows.Forms.Label
    Friend WithEvents lblJugador As System.Windows.Forms.Label
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents chkProporcional As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pcbFunciones2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdFxAleatorias As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pcbFunciones1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkMaximizer1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtGrado1 As System.Windows.Forms.TextBox
    Friend WithEvents txtGrado2 As System.Windows.Forms.TextBox
    Friend WithEvents hsbGrado1 As System.Windows.Forms.HScrollBar
    Friend WithEvents hsbGrado2 As System.Windows.Forms.HScrollBar
    Friend WithEvents lblSigno2 As System.Windows.Forms.Label
    Friend WithEvents lblSigno1 As System.Windows.Forms.Label
    Friend WithEvents txtEgo1 As System.Windows.Forms.TextBox
    Friend WithEvents txtFx2 As System.Windows.Forms.TextBox
    Friend WithEvents txtFx1 As System.Windows.Forms.TextBox
    Friend WithEvents txtEquity2 As System.Windows.Forms.TextBox
    Friend WithEvents txtEquity1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAlter2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAlter1 As System.Windows.Forms.TextBox
    Friend WithEvents txtEgo2 As System.Windows.Forms.TextBox
    Friend WithEvents hsbEgo1 As System.Windows.Forms.HScrollBar
    Friend WithEvents hsbEgo2 As System.Windows.Forms.HScrollBar
    Friend WithEvents hsbAlter1 As System.Windows.Forms.HScrollBar
    Friend WithEvents hsbAlter2 As System.Windows.Forms.HScrollBar
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents HScrollBar2 As System.Windows.Forms.HScrollBar
    Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents cmdAsignar As System.Windows.Forms.Button
    Friend WithEvents txtRacismo0 As System.Windows.Forms.TextBox
    Friend WithEvents hsbRacismo0 As System.Windows.Forms.HScrollBar
    Friend WithEvents lblRacismo As System.Windows.Forms.Label
    Friend WithEvents dgvMargenes As System.Windows.Forms.DataGridView
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmdMale As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chkMuta As System.Windows.Forms.CheckBox
    Friend WithEvents lblMutaTotal As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lblDebug1 As System.Windows.Forms.Label
    Friend WithEvents hsbJugador0 As System.Windows.Forms.HScrollBar
    Friend WithEvents txtJugador2 As System.Windows.Forms.TextBox
    Friend WithEvents txtTrembling1 As System.Windows.Forms.TextBox
    Friend WithEvents txtTrembling0 As System.Windows.Forms.TextBox
    Friend WithEvents hsbTrembling1 As System.Windows.Forms.HScrollBar
    Friend WithEvents hsbTrembling0 As System.Windows.Forms.HScrollBar
    Friend WithEvents lblTrembling As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.lblTrembling = New System.Windows.Forms.Label()
        Me.txtTrembling1 = New System.Windows.Forms.TextBox()
        Me.txtTrembling0 = New System.Windows.Forms.TextBox()
        Me.hsbTrembling1 = New System.Windows.Forms.HScrollBar()
        Me.hsbTrembling0 = New System.Windows.Forms.HScrollBar()
        Me.txtJugador2 = New System.Windows.Forms.TextBox()
        Me.lblDebug1 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblMutaTotal = New System.Windows.Forms.Label()
        Me.chkMuta = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmdMale = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblRacismo = New System.Windows.Forms.Label()
        Me.txtRacismo0 = New System.Windows.Forms.TextBox()
        Me.hsbRacismo0 = New System.Windows.Forms.HScrollBar()
        Me.DataGridView6 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblColores = New System.Windows.Forms.Label()
        Me.hsbColor2 = New System.Windows.Forms.HScrollBar()
        Me.hsbColor5 = New System.Windows.Forms.HScrollBar()
        Me.hsbColor0 = New System.Windows.Forms.HScrollBar()
        Me.hsbColor3 = New System.Windows.Forms.HScrollBar()
        Me.lblParticipaTotal = New System.Windows.Forms.Label()
        Me.chkParticipa = New System.Windows.Forms.CheckBox()
        Me.DataGridView5 = New System.Windows.Forms.DataGridView()
        Me.hsbColor1 = New System.Windows.Forms.HScrollBar()
        Me.hsbColor4 = New System.Windows.Forms.HScrollBar()
        Me.lblColorines = New System.Windows.Forms.Label()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdLoad = New System.Windows.Forms.Button()
        Me.lblDiferentes = New System.Windows.Forms.Label()
        Me.cmdWrite0 = New System.Windows.Forms.Button()
        Me.cmdRead0 = New System.Windows.Forms.Button()
        Me.txtTrigger0 = New System.Windows.Forms.TextBox()
        Me.txtTrigger1 = New System.Windows.Forms.TextBox()
        Me.hsbTrigger0 = New System.Windows.Forms.HScrollBar()
        Me.hsbTrigger1 = New System.Windows.Forms.HScrollBar()
        Me.lblTrigger = New System.Windows.Forms.Label()
        Me.lblSearchType = New System.Windows.Forms.Label()
        Me.chkEvaluaRivalDeEvaluado = New System.Windows.Forms.CheckBox()
        Me.lblDirection = New System.Windows.Forms.Label()
        Me.lblDepth = New System.Windows.Forms.Label()
        Me.txtTipoBusqueda2 = New System.Windows.Forms.TextBox()
        Me.hsbTipoBusqueda2 = New System.Windows.Forms.HScrollBar()
        Me.txtTipoBusqueda0 = New System.Windows.Forms.TextBox()
        Me.txtTipoBusqueda1 = New System.Windows.Forms.TextBox()
        Me.hsbTipoBusqueda0 = New System.Windows.Forms.HScrollBar()
        Me.hsbTipoBusqueda1 = New System.Windows.Forms.HScrollBar()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkMaximizer2 = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtJugador = New System.Windows.Forms.TextBox()
        Me.lblJugador = New System.Windows.Forms.Label()
        Me.lblEspecie = New System.Windows.Forms.Label()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.hsbJugador0 = New System.Windows.Forms.HScrollBar()
        Me.chkProporcional = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pcbFunciones2 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdFxAleatorias = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pcbFunciones1 = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkMaximizer1 = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtGrado1 = New System.Windows.Forms.TextBox()
        Me.txtGrado2 = New System.Windows.Forms.TextBox()
        Me.hsbGrado1 = New System.Windows.Forms.HScrollBar()
        Me.hsbGrado2 = New System.Windows.Forms.HScrollBar()
        Me.lblSigno2 = New System.Windows.Forms.Label()
        Me.lblSigno1 = New System.Windows.Forms.Label()
        Me.txtEgo1 = New System.Windows.Forms.TextBox()
        Me.txtFx2 = New System.Windows.Forms.TextBox()
        Me.txtFx1 = New System.Windows.Forms.TextBox()
        Me.txtEquity2 = New System.Windows.Forms.TextBox()
        Me.txtEquity1 = New System.Windows.Forms.TextBox()
        Me.txtAlter2 = New System.Windows.Forms.TextBox()
        Me.txtAlter1 = New System.Windows.Forms.TextBox()
        Me.txtEgo2 = New System.Windows.Forms.TextBox()
        Me.hsbEgo1 = New System.Windows.Forms.HScrollBar()
        Me.hsbEgo2 = New System.Windows.Forms.HScrollBar()
        Me.hsbAlter1 = New System.Windows.Forms.HScrollBar()
        Me.hsbAlter2 = New System.Windows.Forms.HScrollBar()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.dgvMargenes = New System.Windows.Forms.DataGridView()
        Me.cmdAsignar = New System.Windows.Forms.Button()
        Me.HScrollBar2 = New System.Windows.Forms.HScrollBar()
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.DataGridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcbFunciones2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcbFunciones1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgvMargenes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1192, 686)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.lblTrembling)
        Me.TabPage1.Controls.Add(Me.txtTrembling1)
        Me.TabPage1.Controls.Add(Me.txtTrembling0)
        Me.TabPage1.Controls.Add(Me.hsbTrembling1)
        Me.TabPage1.Controls.Add(Me.hsbTrembling0)
        Me.TabPage1.Controls.Add(Me.txtJugador2)
        Me.TabPage1.Controls.Add(Me.lblDebug1)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.lblMutaTotal)
        Me.TabPage1.Controls.Add(Me.chkMuta)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.cmdMale)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.lblRacismo)
        Me.TabPage1.Controls.Add(Me.txtRacismo0)
        Me.TabPage1.Controls.Add(Me.hsbRacismo0)
        Me.TabPage1.Controls.Add(Me.DataGridView6)
        Me.TabPage1.Controls.Add(Me.lblColores)
        Me.TabPage1.Controls.Add(Me.hsbColor2)
        Me.TabPage1.Controls.Add(Me.hsbColor5)
        Me.TabPage1.Controls.Add(Me.hsbColor0)
        Me.TabPage1.Controls.Add(Me.hsbColor3)
        Me.TabPage1.Controls.Add(Me.lblParticipaTotal)
        Me.TabPage1.Controls.Add(Me.chkParticipa)
        Me.TabPage1.Controls.Add(Me.DataGridView5)
        Me.TabPage1.Controls.Add(Me.hsbColor1)
        Me.TabPage1.Controls.Add(Me.hsbColor4)
        Me.TabPage1.Controls.Add(Me.lblColorines)
        Me.TabPage1.Controls.Add(Me.cmdSave)
        Me.TabPage1.Controls.Add(Me.cmdLoad)
        Me.TabPage1.Controls.Add(Me.lblDiferentes)
        Me.TabPage1.Controls.Add(Me.cmdWrite0)
        Me.TabPage1.Controls.Add(Me.cmdRead0)
        Me.TabPage1.Controls.Add(Me.txtTrigger0)
        Me.TabPage1.Controls.Add(Me.txtTrigger1)
        Me.TabPage1.Controls.Add(Me.hsbTrigger0)
        Me.TabPage1.Controls.Add(Me.hsbTrigger1)
        Me.TabPage1.Controls.Add(Me.lblTrigger)
        Me.TabPage1.Controls.Add(Me.lblSearchType)
        Me.TabPage1.Controls.Add(Me.chkEvaluaRivalDeEvaluado)
        Me.TabPage1.Controls.Add(Me.lblDirection)
        Me.TabPage1.Controls.Add(Me.lblDepth)
        Me.TabPage1.Controls.Add(Me.txtTipoBusqueda2)
        Me.TabPage1.Controls.Add(Me.hsbTipoBusqueda2)
        Me.TabPage1.Controls.Add(Me.txtTipoBusqueda0)
        Me.TabPage1.Controls.Add(Me.txtTipoBusqueda1)
        Me.TabPage1.Controls.Add(Me.hsbTipoBusqueda0)
        Me.TabPage1.Controls.Add(Me.hsbTipoBusqueda1)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.chkMaximizer2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.chkProporcional)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.DataGridView2)
        Me.TabPage1.Controls.Add(Me.pcbFunciones2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.cmdFxAleatorias)
        Me.TabPage1.Controls.Add(Me.DataGridView1)
        Me.TabPage1.Controls.Add(Me.pcbFunciones1)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.chkMaximizer1)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.txtGrado1)
        Me.TabPage1.Controls.Add(Me.txtGrado2)
        Me.TabPage1.Controls.Add(Me.hsbGrado1)
        Me.TabPage1.Controls.Add(Me.hsbGrado2)
        Me.TabPage1.Controls.Add(Me.lblSigno2)
        Me.TabPage1.Controls.Add(Me.lblSigno1)
        Me.TabPage1.Controls.Add(Me.txtEgo1)
        Me.TabPage1.Controls.Add(Me.txtFx2)
        Me.TabPage1.Controls.Add(Me.txtFx1)
        Me.TabPage1.Controls.Add(Me.txtEquity2)
        Me.TabPage1.Controls.Add(Me.txtEquity1)
        Me.TabPage1.Controls.Add(Me.txtAlter2)
        Me.TabPage1.Controls.Add(Me.txtAlter1)
        Me.TabPage1.Controls.Add(Me.txtEgo2)
        Me.TabPage1.Controls.Add(Me.hsbEgo1)
        Me.TabPage1.Controls.Add(Me.hsbEgo2)
        Me.TabPage1.Controls.Add(Me.hsbAlter1)
        Me.TabPage1.Controls.Add(Me.hsbAlter2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1184, 660)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'lblTrembling
        '
        Me.lblTrembling.AutoSize = True
        Me.lblTrembling.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrembling.Location = New System.Drawing.Point(230, 325)
        Me.lblTrembling.Name = "lblTrembling"
        Me.lblTrembling.Size = New System.Drawing.Size(96, 13)
        Me.lblTrembling.TabIndex = 662
        Me.lblTrembling.Text = "Trembling Hand"
        Me.lblTrembling.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTrembling1
        '
        Me.txtTrembling1.Location = New System.Drawing.Point(298, 346)
        Me.txtTrembling1.Name = "txtTrembling1"
        Me.txtTrembling1.Size = New System.Drawing.Size(36, 20)
        Me.txtTrembling1.TabIndex = 661
        Me.txtTrembling1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTrembling1, "Deviation from decision made")
        '
        'txtTrembling0
        '
        Me.txtTrembling0.Location = New System.Drawing.Point(222, 346)
        Me.txtTrembling0.Name = "txtTrembling0"
        Me.txtTrembling0.Size = New System.Drawing.Size(36, 20)
        Me.txtTrembling0.TabIndex = 660
        Me.txtTrembling0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTrembling0, "Probability it trembles")
        '
        'hsbTrembling1
        '
        Me.hsbTrembling1.CausesValidation = False
        Me.hsbTrembling1.LargeChange = 1
        Me.hsbTrembling1.Location = New System.Drawing.Point(282, 346)
        Me.hsbTrembling1.Maximum = 20
        Me.hsbTrembling1.Name = "hsbTrembling1"
        Me.hsbTrembling1.Size = New System.Drawing.Size(69, 20)
        Me.hsbTrembling1.TabIndex = 659
        '
        'hsbTrembling0
        '
        Me.hsbTrembling0.CausesValidation = False
        Me.hsbTrembling0.LargeChange = 1
        Me.hsbTrembling0.Location = New System.Drawing.Point(206, 346)
        Me.hsbTrembling0.Maximum = 10
        Me.hsbTrembling0.Name = "hsbTrembling0"
        Me.hsbTrembling0.Size = New System.Drawing.Size(69, 20)
        Me.hsbTrembling0.TabIndex = 658
        '
        'txtJugador2
        '
        Me.txtJugador2.BackColor = System.Drawing.SystemColors.Window
        Me.txtJugador2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtJugador2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJugador2.Location = New System.Drawing.Point(105, 125)
        Me.txtJugador2.Name = "txtJugador2"
        Me.txtJugador2.Size = New System.Drawing.Size(32, 13)
        Me.txtJugador2.TabIndex = 657
        Me.txtJugador2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDebug1
        '
        Me.lblDebug1.AutoSize = True
        Me.lblDebug1.Location = New System.Drawing.Point(844, 575)
        Me.lblDebug1.Name = "lblDebug1"
        Me.lblDebug1.Size = New System.Drawing.Size(55, 13)
        Me.lblDebug1.TabIndex = 655
        Me.lblDebug1.Text = "lblDebug1"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(1066, 86)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(84, 13)
        Me.Label20.TabIndex = 654
        Me.Label20.Text = "Participa    Muta"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(758, 614)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(70, 13)
        Me.Label18.TabIndex = 653
        Me.Label18.Text = "Max. / Grado"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(758, 585)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(23, 13)
        Me.Label19.TabIndex = 652
        Me.Label19.Text = "> #"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(758, 296)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(70, 13)
        Me.Label17.TabIndex = 651
        Me.Label17.Text = "Max. / Grado"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(758, 267)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(23, 13)
        Me.Label16.TabIndex = 650
        Me.Label16.Text = "> #"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(25, 162)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(140, 16)
        Me.Label15.TabIndex = 649
        Me.Label15.Text = "1st round    2nd round"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(572, 321)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(15, 13)
        Me.Label14.TabIndex = 648
        Me.Label14.Text = "V"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(572, 5)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(16, 13)
        Me.Label13.TabIndex = 647
        Me.Label13.Text = "U"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(685, 325)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(45, 13)
        Me.Label12.TabIndex = 646
        Me.Label12.Text = "No data"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(685, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 13)
        Me.Label11.TabIndex = 645
        Me.Label11.Text = "No data    w()"
        '
        'lblMutaTotal
        '
        Me.lblMutaTotal.Location = New System.Drawing.Point(1116, 556)
        Me.lblMutaTotal.Name = "lblMutaTotal"
        Me.lblMutaTotal.Size = New System.Drawing.Size(42, 13)
        Me.lblMutaTotal.TabIndex = 644
        Me.lblMutaTotal.Text = "Total"
        Me.lblMutaTotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkMuta
        '
        Me.chkMuta.AutoSize = True
        Me.chkMuta.Location = New System.Drawing.Point(1127, 108)
        Me.chkMuta.Name = "chkMuta"
        Me.chkMuta.Size = New System.Drawing.Size(15, 14)
        Me.chkMuta.TabIndex = 643
        Me.chkMuta.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(351, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(36, 6)
        Me.Label10.TabIndex = 642
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Green
        Me.Label9.Location = New System.Drawing.Point(293, 7)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(36, 6)
        Me.Label9.TabIndex = 641
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(222, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(36, 6)
        Me.Label8.TabIndex = 640
        '
        'cmdMale
        '
        Me.cmdMale.Location = New System.Drawing.Point(23, 634)
        Me.cmdMale.Name = "cmdMale"
        Me.cmdMale.Size = New System.Drawing.Size(75, 25)
        Me.cmdMale.TabIndex = 639
        Me.cmdMale.Text = "Male"
        Me.cmdMale.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(366, 595)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(33, 13)
        Me.Label7.TabIndex = 638
        Me.Label7.Text = "v() >"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(366, 278)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 13)
        Me.Label6.TabIndex = 637
        Me.Label6.Text = "u() >"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRacismo
        '
        Me.lblRacismo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRacismo.Location = New System.Drawing.Point(26, 325)
        Me.lblRacismo.Name = "lblRacismo"
        Me.lblRacismo.Size = New System.Drawing.Size(69, 15)
        Me.lblRacismo.TabIndex = 636
        Me.lblRacismo.Text = "Colorismo"
        Me.lblRacismo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtRacismo0
        '
        Me.txtRacismo0.Location = New System.Drawing.Point(42, 346)
        Me.txtRacismo0.Name = "txtRacismo0"
        Me.txtRacismo0.Size = New System.Drawing.Size(36, 20)
        Me.txtRacismo0.TabIndex = 635
        Me.txtRacismo0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'hsbRacismo0
        '
        Me.hsbRacismo0.CausesValidation = False
        Me.hsbRacismo0.Location = New System.Drawing.Point(26, 346)
        Me.hsbRacismo0.Maximum = 29
        Me.hsbRacismo0.Name = "hsbRacismo0"
        Me.hsbRacismo0.Size = New System.Drawing.Size(69, 20)
        Me.hsbRacismo0.TabIndex = 634
        '
        'DataGridView6
        '
        Me.DataGridView6.AllowUserToAddRows = False
        Me.DataGridView6.AllowUserToDeleteRows = False
        Me.DataGridView6.AllowUserToResizeColumns = False
        Me.DataGridView6.AllowUserToResizeRows = False
        Me.DataGridView6.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridView6.ColumnHeadersHeight = 20
        Me.DataGridView6.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView6.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1})
        Me.DataGridView6.EnableHeadersVisualStyles = False
        Me.DataGridView6.Location = New System.Drawing.Point(23, 372)
        Me.DataGridView6.Name = "DataGridView6"
        Me.DataGridView6.ReadOnly = True
        Me.DataGridView6.RowHeadersVisible = False
        Me.DataGridView6.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridView6.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView6.Size = New System.Drawing.Size(328, 257)
        Me.DataGridView6.TabIndex = 633
        '
        'Column1
        '
        Me.Column1.HeaderText = "Column1"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'lblColores
        '
        Me.lblColores.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColores.Location = New System.Drawing.Point(172, 161)
        Me.lblColores.Name = "lblColores"
        Me.lblColores.Size = New System.Drawing.Size(210, 18)
        Me.lblColores.TabIndex = 632
        Me.lblColores.Text = "    Background        Font        "
        Me.lblColores.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'hsbColor2
        '
        Me.hsbColor2.Location = New System.Drawing.Point(206, 230)
        Me.hsbColor2.Maximum = 263
        Me.hsbColor2.Minimum = 1
        Me.hsbColor2.Name = "hsbColor2"
        Me.hsbColor2.Size = New System.Drawing.Size(69, 20)
        Me.hsbColor2.TabIndex = 630
        Me.hsbColor2.Value = 1
        '
        'hsbColor5
        '
        Me.hsbColor5.Location = New System.Drawing.Point(282, 230)
        Me.hsbColor5.Maximum = 263
        Me.hsbColor5.Minimum = 1
        Me.hsbColor5.Name = "hsbColor5"
        Me.hsbColor5.Size = New System.Drawing.Size(69, 20)
        Me.hsbColor5.TabIndex = 631
        Me.hsbColor5.Value = 1
        '
        'hsbColor0
        '
        Me.hsbColor0.CausesValidation = False
        Me.hsbColor0.Location = New System.Drawing.Point(206, 184)
        Me.hsbColor0.Maximum = 263
        Me.hsbColor0.Minimum = 1
        Me.hsbColor0.Name = "hsbColor0"
        Me.hsbColor0.Size = New System.Drawing.Size(69, 20)
        Me.hsbColor0.TabIndex = 626
        Me.hsbColor0.Value = 1
        '
        'hsbColor3
        '
        Me.hsbColor3.Location = New System.Drawing.Point(282, 184)
        Me.hsbColor3.Maximum = 263
        Me.hsbColor3.Minimum = 1
        Me.hsbColor3.Name = "hsbColor3"
        Me.hsbColor3.Size = New System.Drawing.Size(69, 20)
        Me.hsbColor3.TabIndex = 628
        Me.hsbColor3.Value = 1
        '
        'lblParticipaTotal
        '
        Me.lblParticipaTotal.Location = New System.Drawing.Point(1070, 556)
        Me.lblParticipaTotal.Name = "lblParticipaTotal"
        Me.lblParticipaTotal.Size = New System.Drawing.Size(42, 13)
        Me.lblParticipaTotal.TabIndex = 621
        Me.lblParticipaTotal.Text = "Total"
        Me.lblParticipaTotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkParticipa
        '
        Me.chkParticipa.AutoSize = True
        Me.chkParticipa.Location = New System.Drawing.Point(1085, 108)
        Me.chkParticipa.Name = "chkParticipa"
        Me.chkParticipa.Size = New System.Drawing.Size(15, 14)
        Me.chkParticipa.TabIndex = 620
        Me.chkParticipa.UseVisualStyleBackColor = True
        '
        'DataGridView5
        '
        Me.DataGridView5.AllowUserToAddRows = False
        Me.DataGridView5.AllowUserToDeleteRows = False
        Me.DataGridView5.AllowUserToResizeColumns = False
        Me.DataGridView5.AllowUserToResizeRows = False
        Me.DataGridView5.ColumnHeadersHeight = 20
        Me.DataGridView5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView5.Location = New System.Drawing.Point(838, 130)
        Me.DataGridView5.Name = "DataGridView5"
        Me.DataGridView5.RowHeadersVisible = False
        Me.DataGridView5.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridView5.RowTemplate.Height = 20
        Me.DataGridView5.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView5.Size = New System.Drawing.Size(323, 422)
        Me.DataGridView5.TabIndex = 619
        '
        'hsbColor1
        '
        Me.hsbColor1.Location = New System.Drawing.Point(206, 207)
        Me.hsbColor1.Maximum = 263
        Me.hsbColor1.Minimum = 1
        Me.hsbColor1.Name = "hsbColor1"
        Me.hsbColor1.Size = New System.Drawing.Size(69, 20)
        Me.hsbColor1.TabIndex = 627
        Me.hsbColor1.Value = 1
        '
        'hsbColor4
        '
        Me.hsbColor4.Location = New System.Drawing.Point(282, 207)
        Me.hsbColor4.Maximum = 263
        Me.hsbColor4.Minimum = 1
        Me.hsbColor4.Name = "hsbColor4"
        Me.hsbColor4.Size = New System.Drawing.Size(69, 20)
        Me.hsbColor4.TabIndex = 629
        Me.hsbColor4.Value = 1
        '
        'lblColorines
        '
        Me.lblColorines.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColorines.Location = New System.Drawing.Point(173, 141)
        Me.lblColorines.Name = "lblColorines"
        Me.lblColorines.Size = New System.Drawing.Size(210, 18)
        Me.lblColorines.TabIndex = 625
        Me.lblColorines.Text = "Label6"
        Me.lblColorines.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(997, 102)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(70, 25)
        Me.cmdSave.TabIndex = 623
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdLoad
        '
        Me.cmdLoad.Location = New System.Drawing.Point(922, 102)
        Me.cmdLoad.Name = "cmdLoad"
        Me.cmdLoad.Size = New System.Drawing.Size(70, 25)
        Me.cmdLoad.TabIndex = 622
        Me.cmdLoad.Text = "Load"
        Me.cmdLoad.UseVisualStyleBackColor = True
        '
        'lblDiferentes
        '
        Me.lblDiferentes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiferentes.Location = New System.Drawing.Point(4, 103)
        Me.lblDiferentes.Name = "lblDiferentes"
        Me.lblDiferentes.Size = New System.Drawing.Size(80, 26)
        Me.lblDiferentes.TabIndex = 618
        Me.lblDiferentes.Text = "Fx diferentes"
        Me.lblDiferentes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdWrite0
        '
        Me.cmdWrite0.Location = New System.Drawing.Point(998, 597)
        Me.cmdWrite0.Name = "cmdWrite0"
        Me.cmdWrite0.Size = New System.Drawing.Size(65, 30)
        Me.cmdWrite0.TabIndex = 617
        Me.cmdWrite0.Text = "Write 0"
        Me.cmdWrite0.UseVisualStyleBackColor = True
        Me.cmdWrite0.Visible = False
        '
        'cmdRead0
        '
        Me.cmdRead0.Location = New System.Drawing.Point(927, 597)
        Me.cmdRead0.Name = "cmdRead0"
        Me.cmdRead0.Size = New System.Drawing.Size(65, 30)
        Me.cmdRead0.TabIndex = 616
        Me.cmdRead0.Text = "Read 0"
        Me.cmdRead0.UseVisualStyleBackColor = True
        '
        'txtTrigger0
        '
        Me.txtTrigger0.Location = New System.Drawing.Point(222, 290)
        Me.txtTrigger0.Name = "txtTrigger0"
        Me.txtTrigger0.Size = New System.Drawing.Size(36, 20)
        Me.txtTrigger0.TabIndex = 611
        Me.txtTrigger0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTrigger1
        '
        Me.txtTrigger1.Location = New System.Drawing.Point(298, 290)
        Me.txtTrigger1.Name = "txtTrigger1"
        Me.txtTrigger1.Size = New System.Drawing.Size(36, 20)
        Me.txtTrigger1.TabIndex = 613
        Me.txtTrigger1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'hsbTrigger0
        '
        Me.hsbTrigger0.CausesValidation = False
        Me.hsbTrigger0.Location = New System.Drawing.Point(206, 290)
        Me.hsbTrigger0.Maximum = 109
        Me.hsbTrigger0.Name = "hsbTrigger0"
        Me.hsbTrigger0.Size = New System.Drawing.Size(69, 20)
        Me.hsbTrigger0.TabIndex = 612
        '
        'hsbTrigger1
        '
        Me.hsbTrigger1.Location = New System.Drawing.Point(281, 290)
        Me.hsbTrigger1.Maximum = 109
        Me.hsbTrigger1.Name = "hsbTrigger1"
        Me.hsbTrigger1.Size = New System.Drawing.Size(69, 20)
        Me.hsbTrigger1.TabIndex = 614
        '
        'lblTrigger
        '
        Me.lblTrigger.AutoSize = True
        Me.lblTrigger.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrigger.Location = New System.Drawing.Point(192, 267)
        Me.lblTrigger.Name = "lblTrigger"
        Me.lblTrigger.Size = New System.Drawing.Size(173, 13)
        Me.lblTrigger.TabIndex = 610
        Me.lblTrigger.Text = "Trigger / Rnd after searching"
        Me.lblTrigger.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSearchType
        '
        Me.lblSearchType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchType.Location = New System.Drawing.Point(25, 144)
        Me.lblSearchType.Name = "lblSearchType"
        Me.lblSearchType.Size = New System.Drawing.Size(140, 16)
        Me.lblSearchType.TabIndex = 609
        Me.lblSearchType.Text = "Search Type"
        Me.lblSearchType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkEvaluaRivalDeEvaluado
        '
        Me.chkEvaluaRivalDeEvaluado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEvaluaRivalDeEvaluado.Location = New System.Drawing.Point(105, 279)
        Me.chkEvaluaRivalDeEvaluado.Name = "chkEvaluaRivalDeEvaluado"
        Me.chkEvaluaRivalDeEvaluado.Size = New System.Drawing.Size(88, 45)
        Me.chkEvaluaRivalDeEvaluado.TabIndex = 608
        Me.chkEvaluaRivalDeEvaluado.Text = "Evaluate evaluado's rival"
        Me.chkEvaluaRivalDeEvaluado.UseVisualStyleBackColor = True
        '
        'lblDirection
        '
        Me.lblDirection.AutoSize = True
        Me.lblDirection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDirection.Location = New System.Drawing.Point(10, 292)
        Me.lblDirection.Name = "lblDirection"
        Me.lblDirection.Size = New System.Drawing.Size(16, 16)
        Me.lblDirection.TabIndex = 607
        Me.lblDirection.Text = "+"
        Me.lblDirection.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDepth
        '
        Me.lblDepth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDepth.Location = New System.Drawing.Point(26, 267)
        Me.lblDepth.Name = "lblDepth"
        Me.lblDepth.Size = New System.Drawing.Size(69, 15)
        Me.lblDepth.TabIndex = 606
        Me.lblDepth.Text = "Depth"
        Me.lblDepth.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTipoBusqueda2
        '
        Me.txtTipoBusqueda2.BackColor = System.Drawing.SystemColors.Window
        Me.txtTipoBusqueda2.Location = New System.Drawing.Point(42, 290)
        Me.txtTipoBusqueda2.Name = "txtTipoBusqueda2"
        Me.txtTipoBusqueda2.ReadOnly = True
        Me.txtTipoBusqueda2.Size = New System.Drawing.Size(36, 20)
        Me.txtTipoBusqueda2.TabIndex = 604
        Me.txtTipoBusqueda2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'hsbTipoBusqueda2
        '
        Me.hsbTipoBusqueda2.LargeChange = 1
        Me.hsbTipoBusqueda2.Location = New System.Drawing.Point(26, 290)
        Me.hsbTipoBusqueda2.Maximum = 8
        Me.hsbTipoBusqueda2.Minimum = 1
        Me.hsbTipoBusqueda2.Name = "hsbTipoBusqueda2"
        Me.hsbTipoBusqueda2.Size = New System.Drawing.Size(69, 20)
        Me.hsbTipoBusqueda2.TabIndex = 605
        Me.hsbTipoBusqueda2.Value = 1
        '
        'txtTipoBusqueda0
        '
        Me.txtTipoBusqueda0.BackColor = System.Drawing.SystemColors.Window
        Me.txtTipoBusqueda0.Location = New System.Drawing.Point(39, 184)
        Me.txtTipoBusqueda0.Name = "txtTipoBusqueda0"
        Me.txtTipoBusqueda0.ReadOnly = True
        Me.txtTipoBusqueda0.Size = New System.Drawing.Size(36, 20)
        Me.txtTipoBusqueda0.TabIndex = 599
        Me.txtTipoBusqueda0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTipoBusqueda1
        '
        Me.txtTipoBusqueda1.BackColor = System.Drawing.SystemColors.Window
        Me.txtTipoBusqueda1.Location = New System.Drawing.Point(110, 184)
        Me.txtTipoBusqueda1.Name = "txtTipoBusqueda1"
        Me.txtTipoBusqueda1.ReadOnly = True
        Me.txtTipoBusqueda1.Size = New System.Drawing.Size(36, 20)
        Me.txtTipoBusqueda1.TabIndex = 601
        Me.txtTipoBusqueda1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'hsbTipoBusqueda0
        '
        Me.hsbTipoBusqueda0.CausesValidation = False
        Me.hsbTipoBusqueda0.LargeChange = 1
        Me.hsbTipoBusqueda0.Location = New System.Drawing.Point(23, 184)
        Me.hsbTipoBusqueda0.Maximum = 3
        Me.hsbTipoBusqueda0.Name = "hsbTipoBusqueda0"
        Me.hsbTipoBusqueda0.Size = New System.Drawing.Size(69, 20)
        Me.hsbTipoBusqueda0.TabIndex = 600
        Me.hsbTipoBusqueda0.Value = 1
        '
        'hsbTipoBusqueda1
        '
        Me.hsbTipoBusqueda1.LargeChange = 1
        Me.hsbTipoBusqueda1.Location = New System.Drawing.Point(94, 184)
        Me.hsbTipoBusqueda1.Maximum = 3
        Me.hsbTipoBusqueda1.Name = "hsbTipoBusqueda1"
        Me.hsbTipoBusqueda1.Size = New System.Drawing.Size(69, 20)
        Me.hsbTipoBusqueda1.TabIndex = 602
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(23, 207)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(180, 58)
        Me.Label3.TabIndex = 603
        Me.Label3.Text = "0 - Random without searching" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 - Evaluado vs. everyone" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2 " & _
            "- Evaluado vs. Evaluador" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3 - Evaluado vs. no-Evaluador"
        '
        'chkMaximizer2
        '
        Me.chkMaximizer2.AutoSize = True
        Me.chkMaximizer2.Location = New System.Drawing.Point(797, 35)
        Me.chkMaximizer2.Name = "chkMaximizer2"
        Me.chkMaximizer2.Size = New System.Drawing.Size(49, 17)
        Me.chkMaximizer2.TabIndex = 585
        Me.chkMaximizer2.Text = "Max."
        Me.chkMaximizer2.UseVisualStyleBackColor = True
        Me.chkMaximizer2.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtJugador)
        Me.GroupBox1.Controls.Add(Me.lblJugador)
        Me.GroupBox1.Controls.Add(Me.lblEspecie)
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Controls.Add(Me.hsbJugador0)
        Me.GroupBox1.Location = New System.Drawing.Point(150, 60)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(237, 69)
        Me.GroupBox1.TabIndex = 615
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Especie"
        '
        'txtJugador
        '
        Me.txtJugador.BackColor = System.Drawing.SystemColors.Window
        Me.txtJugador.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtJugador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJugador.Location = New System.Drawing.Point(80, 45)
        Me.txtJugador.Name = "txtJugador"
        Me.txtJugador.Size = New System.Drawing.Size(32, 13)
        Me.txtJugador.TabIndex = 554
        Me.txtJugador.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblJugador
        '
        Me.lblJugador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJugador.Location = New System.Drawing.Point(25, 42)
        Me.lblJugador.Name = "lblJugador"
        Me.lblJugador.Padding = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.lblJugador.Size = New System.Drawing.Size(90, 18)
        Me.lblJugador.TabIndex = 552
        Me.lblJugador.Text = "Jugador:"
        Me.lblJugador.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEspecie
        '
        Me.lblEspecie.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEspecie.Location = New System.Drawing.Point(139, 42)
        Me.lblEspecie.Name = "lblEspecie"
        Me.lblEspecie.Padding = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.lblEspecie.Size = New System.Drawing.Size(90, 18)
        Me.lblEspecie.TabIndex = 553
        Me.lblEspecie.Text = "Especie: 1000"
        Me.lblEspecie.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(156, 16)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(69, 17)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.Text = "Mutación"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(78, 16)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(72, 17)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "Heredada"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(16, 16)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(55, 17)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Previa"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'hsbJugador0
        '
        Me.hsbJugador0.CausesValidation = False
        Me.hsbJugador0.Location = New System.Drawing.Point(7, 41)
        Me.hsbJugador0.Maximum = 109
        Me.hsbJugador0.Minimum = 1
        Me.hsbJugador0.Name = "hsbJugador0"
        Me.hsbJugador0.Size = New System.Drawing.Size(129, 20)
        Me.hsbJugador0.TabIndex = 656
        Me.hsbJugador0.Value = 1
        '
        'chkProporcional
        '
        Me.chkProporcional.AutoSize = True
        Me.chkProporcional.Location = New System.Drawing.Point(797, 58)
        Me.chkProporcional.Name = "chkProporcional"
        Me.chkProporcional.Size = New System.Drawing.Size(85, 17)
        Me.chkProporcional.TabIndex = 598
        Me.chkProporcional.Text = "Proporcional"
        Me.chkProporcional.UseVisualStyleBackColor = True
        Me.chkProporcional.Visible = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(404, 339)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(370, 15)
        Me.Label2.TabIndex = 595
        Me.Label2.Text = "   0    0.1    0.2   0.3   0.4    0.5   0.6    0.7   0.8    0.9    1    " & _
            " 1.1   1.2   Eval."
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.AllowUserToResizeColumns = False
        Me.DataGridView2.AllowUserToResizeRows = False
        Me.DataGridView2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView2.ColumnHeadersHeight = 20
        Me.DataGridView2.ColumnHeadersVisible = False
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4})
        Me.DataGridView2.EnableHeadersVisualStyles = False
        Me.DataGridView2.Location = New System.Drawing.Point(405, 575)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        Me.DataGridView2.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DataGridView2.RowHeadersVisible = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView2.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView2.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.Size = New System.Drawing.Size(351, 55)
        Me.DataGridView2.TabIndex = 594
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Column1"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'pcbFunciones2
        '
        Me.pcbFunciones2.Location = New System.Drawing.Point(405, 359)
        Me.pcbFunciones2.Name = "pcbFunciones2"
        Me.pcbFunciones2.Size = New System.Drawing.Size(351, 210)
        Me.pcbFunciones2.TabIndex = 593
        Me.pcbFunciones2.TabStop = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(404, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(370, 15)
        Me.Label1.TabIndex = 590
        Me.Label1.Text = "   0    0.1    0.2   0.3   0.4    0.5   0.6    0.7   0.8    0.9    1    " & _
            " 1.1   1.2   Eval."
        '
        'cmdFxAleatorias
        '
        Me.cmdFxAleatorias.Location = New System.Drawing.Point(8, 64)
        Me.cmdFxAleatorias.Name = "cmdFxAleatorias"
        Me.cmdFxAleatorias.Size = New System.Drawing.Size(70, 30)
        Me.cmdFxAleatorias.TabIndex = 589
        Me.cmdFxAleatorias.Text = "Random Fx"
        Me.cmdFxAleatorias.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView1.ColumnHeadersHeight = 20
        Me.DataGridView1.ColumnHeadersVisible = False
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1})
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.Location = New System.Drawing.Point(405, 257)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DataGridView1.RowHeadersVisible = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.Size = New System.Drawing.Size(351, 55)
        Me.DataGridView1.TabIndex = 588
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Column1"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'pcbFunciones1
        '
        Me.pcbFunciones1.Location = New System.Drawing.Point(405, 41)
        Me.pcbFunciones1.Name = "pcbFunciones1"
        Me.pcbFunciones1.Size = New System.Drawing.Size(351, 210)
        Me.pcbFunciones1.TabIndex = 587
        Me.pcbFunciones1.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(844, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(320, 13)
        Me.Label5.TabIndex = 586
        Me.Label5.Text = "u(x) ID   Ideal Aim             Ego            Alter       Equity"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label5.Visible = False
        '
        'chkMaximizer1
        '
        Me.chkMaximizer1.AutoSize = True
        Me.chkMaximizer1.Location = New System.Drawing.Point(23, 35)
        Me.chkMaximizer1.Name = "chkMaximizer1"
        Me.chkMaximizer1.Size = New System.Drawing.Size(49, 17)
        Me.chkMaximizer1.TabIndex = 584
        Me.chkMaximizer1.Text = "Max."
        Me.chkMaximizer1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(70, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(318, 13)
        Me.Label4.TabIndex = 583
        Me.Label4.Text = "u() ID    Ideal Aim              Ego           Alter       Equity"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtGrado1
        '
        Me.txtGrado1.BackColor = System.Drawing.SystemColors.Window
        Me.txtGrado1.Location = New System.Drawing.Point(128, 32)
        Me.txtGrado1.Name = "txtGrado1"
        Me.txtGrado1.Size = New System.Drawing.Size(36, 20)
        Me.txtGrado1.TabIndex = 579
        Me.txtGrado1.Text = "1"
        Me.txtGrado1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtGrado2
        '
        Me.txtGrado2.BackColor = System.Drawing.SystemColors.Window
        Me.txtGrado2.Location = New System.Drawing.Point(902, 32)
        Me.txtGrado2.Name = "txtGrado2"
        Me.txtGrado2.Size = New System.Drawing.Size(36, 20)
        Me.txtGrado2.TabIndex = 581
        Me.txtGrado2.Text = "1"
        Me.txtGrado2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtGrado2.Visible = False
        '
        'hsbGrado1
        '
        Me.hsbGrado1.CausesValidation = False
        Me.hsbGrado1.Location = New System.Drawing.Point(112, 31)
        Me.hsbGrado1.Maximum = 109
        Me.hsbGrado1.Name = "hsbGrado1"
        Me.hsbGrado1.Size = New System.Drawing.Size(69, 21)
        Me.hsbGrado1.SmallChange = 10
        Me.hsbGrado1.TabIndex = 580
        Me.hsbGrado1.Value = 100
        '
        'hsbGrado2
        '
        Me.hsbGrado2.Location = New System.Drawing.Point(886, 31)
        Me.hsbGrado2.Maximum = 109
        Me.hsbGrado2.Name = "hsbGrado2"
        Me.hsbGrado2.Size = New System.Drawing.Size(69, 21)
        Me.hsbGrado2.SmallChange = 10
        Me.hsbGrado2.TabIndex = 582
        Me.hsbGrado2.Value = 100
        Me.hsbGrado2.Visible = False
        '
        'lblSigno2
        '
        Me.lblSigno2.AutoSize = True
        Me.lblSigno2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSigno2.Location = New System.Drawing.Point(964, 34)
        Me.lblSigno2.Name = "lblSigno2"
        Me.lblSigno2.Size = New System.Drawing.Size(16, 16)
        Me.lblSigno2.TabIndex = 578
        Me.lblSigno2.Text = "+"
        Me.lblSigno2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSigno2.Visible = False
        '
        'lblSigno1
        '
        Me.lblSigno1.AutoSize = True
        Me.lblSigno1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSigno1.Location = New System.Drawing.Point(190, 34)
        Me.lblSigno1.Name = "lblSigno1"
        Me.lblSigno1.Size = New System.Drawing.Size(16, 16)
        Me.lblSigno1.TabIndex = 577
        Me.lblSigno1.Text = "+"
        Me.lblSigno1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtEgo1
        '
        Me.txtEgo1.BackColor = System.Drawing.SystemColors.Window
        Me.txtEgo1.Location = New System.Drawing.Point(222, 32)
        Me.txtEgo1.Name = "txtEgo1"
        Me.txtEgo1.Size = New System.Drawing.Size(36, 20)
        Me.txtEgo1.TabIndex = 567
        Me.txtEgo1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFx2
        '
        Me.txtFx2.Location = New System.Drawing.Point(846, 32)
        Me.txtFx2.Name = "txtFx2"
        Me.txtFx2.Size = New System.Drawing.Size(36, 20)
        Me.txtFx2.TabIndex = 566
        Me.txtFx2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtFx2.Visible = False
        '
        'txtFx1
        '
        Me.txtFx1.Location = New System.Drawing.Point(72, 32)
        Me.txtFx1.Name = "txtFx1"
        Me.txtFx1.Size = New System.Drawing.Size(36, 20)
        Me.txtFx1.TabIndex = 565
        Me.txtFx1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtEquity2
        '
        Me.txtEquity2.BackColor = System.Drawing.SystemColors.Window
        Me.txtEquity2.Location = New System.Drawing.Point(1125, 32)
        Me.txtEquity2.Name = "txtEquity2"
        Me.txtEquity2.Size = New System.Drawing.Size(36, 20)
        Me.txtEquity2.TabIndex = 575
        Me.txtEquity2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtEquity2.Visible = False
        '
        'txtEquity1
        '
        Me.txtEquity1.BackColor = System.Drawing.SystemColors.Window
        Me.txtEquity1.Location = New System.Drawing.Point(351, 32)
        Me.txtEquity1.Name = "txtEquity1"
        Me.txtEquity1.Size = New System.Drawing.Size(36, 20)
        Me.txtEquity1.TabIndex = 573
        Me.txtEquity1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtAlter2
        '
        Me.txtAlter2.BackColor = System.Drawing.SystemColors.Window
        Me.txtAlter2.Location = New System.Drawing.Point(1067, 32)
        Me.txtAlter2.Name = "txtAlter2"
        Me.txtAlter2.Size = New System.Drawing.Size(36, 20)
        Me.txtAlter2.TabIndex = 572
        Me.txtAlter2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtAlter2.Visible = False
        '
        'txtAlter1
        '
        Me.txtAlter1.BackColor = System.Drawing.SystemColors.Window
        Me.txtAlter1.Location = New System.Drawing.Point(293, 32)
        Me.txtAlter1.Name = "txtAlter1"
        Me.txtAlter1.Size = New System.Drawing.Size(36, 20)
        Me.txtAlter1.TabIndex = 571
        Me.txtAlter1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtEgo2
        '
        Me.txtEgo2.BackColor = System.Drawing.SystemColors.Window
        Me.txtEgo2.Location = New System.Drawing.Point(996, 32)
        Me.txtEgo2.Name = "txtEgo2"
        Me.txtEgo2.Size = New System.Drawing.Size(36, 20)
        Me.txtEgo2.TabIndex = 569
        Me.txtEgo2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtEgo2.Visible = False
        '
        'hsbEgo1
        '
        Me.hsbEgo1.CausesValidation = False
        Me.hsbEgo1.Location = New System.Drawing.Point(206, 31)
        Me.hsbEgo1.Maximum = 109
        Me.hsbEgo1.Name = "hsbEgo1"
        Me.hsbEgo1.Size = New System.Drawing.Size(69, 21)
        Me.hsbEgo1.SmallChange = 5
        Me.hsbEgo1.TabIndex = 568
        '
        'hsbEgo2
        '
        Me.hsbEgo2.Location = New System.Drawing.Point(980, 31)
        Me.hsbEgo2.Maximum = 109
        Me.hsbEgo2.Name = "hsbEgo2"
        Me.hsbEgo2.Size = New System.Drawing.Size(69, 21)
        Me.hsbEgo2.SmallChange = 5
        Me.hsbEgo2.TabIndex = 570
        Me.hsbEgo2.Visible = False
        '
        'hsbAlter1
        '
        Me.hsbAlter1.Location = New System.Drawing.Point(277, 31)
        Me.hsbAlter1.Maximum = 109
        Me.hsbAlter1.Name = "hsbAlter1"
        Me.hsbAlter1.Size = New System.Drawing.Size(69, 21)
        Me.hsbAlter1.SmallChange = 5
        Me.hsbAlter1.TabIndex = 574
        '
        'hsbAlter2
        '
        Me.hsbAlter2.Location = New System.Drawing.Point(1051, 31)
        Me.hsbAlter2.Maximum = 109
        Me.hsbAlter2.Name = "hsbAlter2"
        Me.hsbAlter2.Size = New System.Drawing.Size(69, 21)
        Me.hsbAlter2.SmallChange = 5
        Me.hsbAlter2.TabIndex = 576
        Me.hsbAlter2.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgvMargenes)
        Me.TabPage2.Controls.Add(Me.cmdAsignar)
        Me.TabPage2.Controls.Add(Me.HScrollBar2)
        Me.TabPage2.Controls.Add(Me.HScrollBar1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1184, 660)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'dgvMargenes
        '
        Me.dgvMargenes.AllowUserToAddRows = False
        Me.dgvMargenes.AllowUserToDeleteRows = False
        Me.dgvMargenes.AllowUserToResizeColumns = False
        Me.dgvMargenes.AllowUserToResizeRows = False
        Me.dgvMargenes.ColumnHeadersHeight = 20
        Me.dgvMargenes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvMargenes.Location = New System.Drawing.Point(30, 34)
        Me.dgvMargenes.MultiSelect = False
        Me.dgvMargenes.Name = "dgvMargenes"
        Me.dgvMargenes.RowTemplate.Height = 20
        Me.dgvMargenes.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvMargenes.Size = New System.Drawing.Size(352, 400)
        Me.dgvMargenes.TabIndex = 624
        '
        'cmdAsignar
        '
        Me.cmdAsignar.Location = New System.Drawing.Point(177, 440)
        Me.cmdAsignar.Name = "cmdAsignar"
        Me.cmdAsignar.Size = New System.Drawing.Size(58, 30)
        Me.cmdAsignar.TabIndex = 623
        Me.cmdAsignar.Text = "Asignar"
        Me.cmdAsignar.UseVisualStyleBackColor = True
        '
        'HScrollBar2
        '
        Me.HScrollBar2.Location = New System.Drawing.Point(307, 13)
        Me.HScrollBar2.Maximum = 20
        Me.HScrollBar2.Name = "HScrollBar2"
        Me.HScrollBar2.Size = New System.Drawing.Size(75, 18)
        Me.HScrollBar2.TabIndex = 622
        '
        'HScrollBar1
        '
        Me.HScrollBar1.Location = New System.Drawing.Point(230, 13)
        Me.HScrollBar1.Maximum = 20
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Size = New System.Drawing.Size(75, 18)
        Me.HScrollBar1.TabIndex = 621
        '
        'frmFuncion_Funciones_7
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1192, 687)
        Me.Controls.Add(Me.TabControl1)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmFuncion_Funciones_7"
        Me.Text = "Función de funciones (2022 C)"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.DataGridView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcbFunciones2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcbFunciones1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgvMargenes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
