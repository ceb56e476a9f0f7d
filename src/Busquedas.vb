Public Class Busquedas

    Private Sub Busquedas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Public Sub txtJugador_Validated() Handles txtJugador.Validated

    End Sub


    Private Sub txtJugador_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtJugador.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Pressing Enter marks the neighbourhood of the typed cell number on the main screen.
            ' Text that is no cell number of the map, 1 to XnYn, is left in the box unsearched.
            If Not IsNumeric(txtJugador.Text) OrElse txtJugador.Text < 1 OrElse txtJugador.Text > XnYn Then Exit Sub
            Mundo_2.MarcarVecindario(CInt(txtJugador.Text), False, 0)
        End If
    End Sub
End Class
