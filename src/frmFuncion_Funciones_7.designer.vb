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
End Class
