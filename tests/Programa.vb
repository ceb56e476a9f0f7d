Imports System.Reflection

' The program's globals live in modules, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Opens the program's windows as a user does: the main window as the start opens it, the World
' from its button.
Module Programa
    Public Function Principal() As Form1
        Dim F As Form1 = Global.WindowsApplication3.My.MyProject.Forms.Form1
        If Not F.Visible Then
            F.Show()
            Application.DoEvents()
        End If
        Return F
    End Function

    Public Function Mundo() As Mundo_2
        Dim M As Mundo_2 = Global.WindowsApplication3.My.MyProject.Forms.Mundo_2
        If Not M.Visible Then
            Principal().cmdWorld.PerformClick()
            Application.DoEvents()
        End If
        Return M
    End Function

    ' Opens the strategy editor from the World's "Genome" button.
    Public Function Editor() As frmFuncion_Funciones_7
        Mundo().cmdEditorEstrategias.PerformClick()
        Application.DoEvents()
        Return Global.WindowsApplication3.My.MyProject.Forms.frmFuncion_Funciones_7
    End Function

    ' Presses a mouse button on a control, raising its MouseDown as a press on the screen does.
    Public Sub Pulsar(ByVal Control As Control, ByVal Boton As MouseButtons)
        Disparar(Control, "OnMouseDown", New MouseEventArgs(Boton, 1, 5, 5, 0))
    End Sub

    ' Raises an event of a control or timer through its protected On... method, as a user's
    ' action does, then lets the messages it queued run unless Atender is False.
    Public Sub Disparar(ByVal Control As Object, ByVal Metodo As String, ByVal e As EventArgs, _
            Optional ByVal Atender As Boolean = True)
        Control.GetType().GetMethod(Metodo, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, _
            New Type() {e.GetType()}, Nothing).Invoke(Control, New Object() {e})
        If Atender Then Application.DoEvents()
    End Sub
End Module

' Answers the next file dialog with Ruta, as a user types a name and accepts.
Module Dialogos
    Public Sub ConArchivo(ByVal Ruta As String, ByVal Accion As Action)
        Dim T As New Timer With {.Interval = 200}
        AddHandler T.Tick, Sub()
                               For Each F As Form In Application.OpenForms
                                   If F.AcceptButton IsNot Nothing AndAlso F.GetType().Assembly Is GetType(Form).Assembly Then
                                       T.Stop()
                                       Dim Nombre As ComboBox = Todos(F).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                                       Nombre.Text = Ruta
                                       F.AcceptButton.PerformClick()
                                       Exit For
                                   End If
                               Next
                           End Sub
        T.Start()
        Accion()
        T.Dispose()
    End Sub

    Private Function Todos(ByVal Padre As Control) As IEnumerable(Of Control)
        Return Padre.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(Todos(c)))
    End Function
End Module
