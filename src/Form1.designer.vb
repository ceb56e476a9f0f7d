Partial Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Friend WithEvents cmdIntermedios As System.Windows.Forms.Button
    Friend WithEvents hsbColumnas As System.Windows.Forms.HScrollBar
    Friend WithEvents vsbFilas As System.Windows.Forms.VScrollBar
    Friend WithEvents lblDimensiones As System.Windows.Forms.Label
    Friend WithEvents txtEgo1 As System.Windows.Forms.TextBox
    Friend WithEvents hsbEgo1 As System.Windows.Forms.HScrollBar
    Friend WithEvents txtEgo2 As System.Windows.Forms.TextBox
    Friend WithEvents txtEgo3 As System.Windows.Forms.TextBox
    Friend WithEvents hsbEgo2 As System.Windows.Forms.HScrollBar
    Friend WithEvents txtEgo4 As System.Windows.Forms.TextBox
    Friend WithEvents txtAlter4 As System.Windows.Forms.TextBox
    Friend WithEvents txtAlter3 As System.Windows.Forms.TextBox
    Friend WithEvents hsbEgo4 As System.Windows.Forms.HScrollBar
    Friend WithEvents txtAlter2 As System.Windows.Forms.TextBox
    Friend WithEvents hsbEgo3 As System.Windows.Forms.HScrollBar
    Friend WithEvents txtAlter1 As System.Windows.Forms.TextBox
    Friend WithEvents txtFx4 As System.Windows.Forms.TextBox
    Friend WithEvents txtFx3 As System.Windows.Forms.TextBox
    Friend WithEvents hsbAlter4 As System.Windows.Forms.HScrollBar
    Friend WithEvents txtFx2 As System.Windows.Forms.TextBox
    Friend WithEvents hsbAlter3 As System.Windows.Forms.HScrollBar
    Friend WithEvents txtFx1 As System.Windows.Forms.TextBox
    Friend WithEvents txtEquity4 As System.Windows.Forms.TextBox
    Friend WithEvents txtEquity3 As System.Windows.Forms.TextBox
    Friend WithEvents hsbAlter2 As System.Windows.Forms.HScrollBar
    Friend WithEvents txtEquity2 As System.Windows.Forms.TextBox
    Friend WithEvents hsbAlter1 As System.Windows.Forms.HScrollBar
    Friend WithEvents txtEquity1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdWorld As System.Windows.Forms.Button
    Friend WithEvents lblSigno1 As System.Windows.Forms.Label
    Friend WithEvents lblSigno2 As System.Windows.Forms.Label
    Friend WithEvents lblSigno3 As System.Windows.Forms.Label
    Friend WithEvents lblSigno4 As System.Windows.Forms.Label
    Friend WithEvents txtGrado1 As System.Windows.Forms.TextBox
    Friend WithEvents txtGrado4 As System.Windows.Forms.TextBox
    Friend WithEvents txtGrado3 As System.Windows.Forms.TextBox
    Friend WithEvents txtGrado2 As System.Windows.Forms.TextBox
    Friend WithEvents hsbGrado1 As System.Windows.Forms.HScrollBar
    Friend WithEvents hsbGrado2 As System.Windows.Forms.HScrollBar
    Friend WithEvents hsbGrado3 As System.Windows.Forms.HScrollBar
    Friend WithEvents hsbGrado4 As System.Windows.Forms.HScrollBar
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents chkMaximizer1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMaximizer2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMaximizer4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMaximizer3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMaximizer6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMaximizer5 As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtGrado5 As System.Windows.Forms.TextBox
    Friend WithEvents txtGrado6 As System.Windows.Forms.TextBox
    Friend WithEvents hsbGrado5 As System.Windows.Forms.HScrollBar
    Friend WithEvents hsbGrado6 As System.Windows.Forms.HScrollBar
    Friend WithEvents lblSigno6 As System.Windows.Forms.Label
    Friend WithEvents lblSigno5 As System.Windows.Forms.Label
    Friend WithEvents txtEgo5 As System.Windows.Forms.TextBox
    Friend WithEvents txtFx6 As System.Windows.Forms.TextBox
    Friend WithEvents txtFx5 As System.Windows.Forms.TextBox
    Friend WithEvents txtEquity6 As System.Windows.Forms.TextBox
    Friend WithEvents txtEquity5 As System.Windows.Forms.TextBox
    Friend WithEvents txtAlter6 As System.Windows.Forms.TextBox
    Friend WithEvents txtAlter5 As System.Windows.Forms.TextBox
    Friend WithEvents txtEgo6 As System.Windows.Forms.TextBox
    Friend WithEvents hsbEgo5 As System.Windows.Forms.HScrollBar
    Friend WithEvents hsbEgo6 As System.Windows.Forms.HScrollBar
    Friend WithEvents hsbAlter5 As System.Windows.Forms.HScrollBar

End Class
