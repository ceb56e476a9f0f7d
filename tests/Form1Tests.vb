''' <summary>
''' xUnit tests drive the game form through its grids, bars, buttons and check boxes, and check the
''' global PagoJ1, PagoJ2, Juego and Equilibrio arrays that it fills. Elegir prepares most tests by
''' filling all four Fx boxes and then picking a game row, which copies that game into slot 0. These
''' arrays, FxControl and the order radio buttons are shared, so several tests set them back at the
''' end. Examples are slot 5, the interpolation text, the user's evaluation and the simultaneous
''' order. The last class saves all games to a temporary file, spoils three values and loads the
''' file back.
''' </summary>
Public Class Form1Tests
    ' Both players maximise function 231 (ego 1), as at the start, then game Fila is chosen.
    Private Sub Elegir(ByVal F As Form1, ByVal Fila As Integer)
        For i As Integer = 1 To 4
            CType(F.Controls("chkMaximizer" & i), CheckBox).Checked = True
            F.Controls("txtFx" & i).Text = CStr(MaxFx)
            ' Fx_Controles runs after each box is filled, so the controls tied to that box follow
            ' the new text before the game is picked.
            Fx_Controles(CType(F.Controls("txtFx" & i), TextBox))
        Next
        ' Clicking column 1 of row Fila picks that game and copies it into slot 0.
        Disparar(F.DataGridView0, "OnCellClick", New DataGridViewCellEventArgs(1, Fila))
    End Sub

    <Fact>
    Sub ElegirUnJuegoLoCopiaEnElDeTrabajo()
        Dim F As Form1 = Principal()
        Elegir(F, 2)
        Assert.Equal("Stag hunt", F.lblJuego0.Text)
        ' Slot 0 holds the working copy, so 8 is player 1's payoff in its first row and column.
        Assert.Equal(8.0!, PagoJ1(0, 0, 0, 0, 0))
        Assert.Equal("2", F.lblEquilibrios1.Text)
        Elegir(F, 9)
        Assert.Equal("3 x 3", F.lblDimensiones.Text)
        Assert.Equal("0", F.lblEquilibrios1.Text)
    End Sub

    <Fact>
    Sub UnPagoEditadoQuedaEntreCeroYDiez()
        Dim F As Form1 = Principal()
        Elegir(F, 1)
        ' An edit above 10 is stored as 10 and one below 0 as 0. The asserts pair grid column 1
        ' with PagoJ2 at game column 0, and the clamped value is also written back into the cell.
        F.DataGridView1.Item(0, 0).Value = 15
        Disparar(F.DataGridView1, "OnCellEndEdit", New DataGridViewCellEventArgs(0, 0))
        Assert.Equal(10.0!, PagoJ1(0, 0, 0, 0, 0))
        F.DataGridView1.Item(1, 1).Value = -3
        Disparar(F.DataGridView1, "OnCellEndEdit", New DataGridViewCellEventArgs(1, 1))
        Assert.Equal(0.0!, PagoJ2(0, 1, 0, 0, 0))
        Assert.Equal(0.0!, CSng(F.DataGridView1.Item(1, 1).Value))
    End Sub

    <Fact>
    Sub LasBarrasDeDimensionesYLosPagosIntermedios()
        Dim F As Form1 = Principal()
        Elegir(F, 1)
        ' The value is set before the EndScroll is fired; bar value 2 then gives three rows, shown
        ' as "3 x 2", and grid row 2 becomes visible.
        F.vsbFilas.Value = 2
        Disparar(F.vsbFilas, "OnScroll", New ScrollEventArgs(ScrollEventType.EndScroll, 2))
        Assert.Equal("3 x 2", F.lblDimensiones.Text)
        Assert.True(F.DataGridView1.Rows(2).Visible)
        ' Row 1 lies halfway between the corners 6 and 0 of the first column.
        F.cmdIntermedios.PerformClick()
        Assert.Equal(3.0!, PagoJ1(0, 1, 0, 0, 0))
        Assert.Equal(3.0!, CSng(F.DataGridView1.Item(0, 1).Value))
        ' Picking game 1 again brings back its own 2 x 2 size, whatever the bars held.
        Elegir(F, 1)
        Assert.Equal("2 x 2", F.lblDimensiones.Text)
    End Sub

    <Fact>
    Sub LosTresMetodosDeInterpolacion()
        Dim F As Form1 = Principal()
        ' Corners p00 = 8, p01 = 0, p10 = 4, p11 = 2.
        F.cmdIntermedios.Text = "=|="
        Assert.Equal(3.5!, Intermedio(8, 0, 4, 2, 0.5, 0.5))
        F.cmdIntermedios.Text = "/"
        ' At the centre "/" gives the mean of p01 and p10, (0 + 4) / 2 = 2, and "\" gives the mean
        ' of p00 and p11, (8 + 2) / 2 = 5.
        Assert.Equal(2.0!, Intermedio(8, 0, 4, 2, 0.5, 0.5))
        Assert.Equal(3.0!, Intermedio(8, 0, 4, 2, 0.5, 0.75))
        F.cmdIntermedios.Text = "\"
        Assert.Equal(5.0!, Intermedio(8, 0, 4, 2, 0.5, 0.5))
        Assert.Equal(4.5!, Intermedio(8, 0, 4, 2, 0.5, 0.75))
        ' The text is set back so that later tests use the plain mean.
        F.cmdIntermedios.Text = "=|="
    End Sub

    <Fact>
    Sub LasBarrasDeAltruismoCambianElEquilibrio()
        Dim F As Form1 = Principal()
        Elegir(F, 1)
        Assert.Equal(Color.Green, F.DataGridView2.Item(2, 1).Style.BackColor)
        For Each Barra As HScrollBar In {F.hsbEgo1, F.hsbAlter1, F.hsbEgo2, F.hsbAlter2}
            ' Ego bars go to 0 and Alter bars to 100. The expected Fx is EgoAlter_to_Fx(0, 20),
            ' the pair SeleccionaCalculaSegmentos would pass for Ego 0 and Alter 1.
            Dim Valor As Integer = If(Barra.Name.StartsWith("hsbEgo"), 0, 100)
            Disparar(Barra, "OnScroll", New ScrollEventArgs(ScrollEventType.EndScroll, Valor))
        Next
        Assert.Equal(CStr(EgoAlter_to_Fx(0, 20)), F.txtFx1.Text)
        Assert.Equal("1", F.lblEquilibrios1.Text)
        ' The single equilibrium moves from cell (2, 1) to cell (0, 0).
        Assert.Equal(Color.Green, F.DataGridView2.Item(0, 0).Style.BackColor)
        Assert.Equal(Color.White, F.DataGridView2.Item(2, 1).Style.BackColor)
    End Sub

    <Fact>
    Sub ElOrdenSecuencialYGuardarEnUnaRanura()
        Dim F As Form1 = Principal()
        Elegir(F, 1)
        ' Row moves first: a maximising row player facing a defector still defects.
        F.RadioButton4.PerformClick()
        Assert.Equal("1", F.lblEquilibrios2.Text)
        Assert.Equal(Color.Green, F.DataGridView3.Item(2, 1).Style.BackColor)
        F.RadioButton3.PerformClick()
        ' The bar picks slot 5 and the button copies the working game there, so its payoffs match
        ' slot 0's.
        F.hsbAsignarJuego.Value = 5
        F.cmdAsignarJuego.PerformClick()
        Assert.Equal(PagoJ1(1, 1, 0, 0, 0), PagoJ1(5, 1, 0, 0, 0))
        Assert.Equal(1, Equilibrio(0).F)
        ' Slot 5 was overwritten above, so it is refilled for the tests that follow.
        NuevoJuegoCentavos()
    End Sub

    ' Puts matching pennies back into slot 5.
    Private Sub NuevoJuegoCentavos()
        PagoJ1(5, 0, 0, 0, 0) = 8 : PagoJ1(5, 1, 0, 0, 0) = 2 : PagoJ1(5, 0, 1, 0, 0) = 2 : PagoJ1(5, 1, 1, 0, 0) = 8
        ' TodasLasFunciones runs on slot 5 after its four payoffs are written.
        TodasLasFunciones(5)
    End Sub

    <Fact>
    Sub LosBotonesEscribenYLeenLaEvaluacionDelUsuario()
        Dim F As Form1 = Principal()
        ' FxControl is kept so that the last two lines can restore it.
        Dim Antes As Short = FxControl
        F.txtFx5.Text = "50"
        Assert.Equal("Some player's evaluation", F.Label10.Text)
        ' Typing alone does not write; only the button stores 50, changes the label and puts 50 in
        ' the world form's txtFx1.
        F.cmdWriteFxControl.PerformClick()
        Assert.Equal(50S, FxControl)
        Assert.Equal("User's evaluation", F.Label10.Text)
        Assert.Equal("50", Mundo().txtFx1.Text)
        F.txtFx5.Text = "30"
        ' Reading replaces the 30 in the box with the stored 50.
        F.cmdReadFxControl.PerformClick()
        Assert.Equal("50", F.txtFx5.Text)
        Assert.Equal("User's evaluation", F.Label10.Text)
        ' Text that is no function is marked red on leaving the box and is not written.
        For Each Texto As String In {"", "5a", "500"}
            F.txtFx5.Text = Texto
            F.txtFx5.Modified = True
            Disparar(F.txtFx5, "OnLeave", EventArgs.Empty)
            Assert.Equal(Color.Red, F.txtFx5.ForeColor)
            F.cmdWriteFxControl.PerformClick()
            Assert.Equal(50S, FxControl)
        Next
        ' The box takes back the function its bars show, and choosing a game goes on with it.
        Assert.Equal("50", F.txtFx5.Text)
        Disparar(F.DataGridView0, "OnCellClick", New DataGridViewCellEventArgs(1, 2))
        Assert.Equal("Stag hunt", F.lblJuego0.Text)
        F.txtFx5.Text = CStr(Antes)
        F.cmdWriteFxControl.PerformClick()
    End Sub

    <Fact>
    Sub LaInformacionCompletaCopiaLasFunciones()
        Dim F As Form1 = Principal()
        Elegir(F, 1)
        F.RadioButton3.PerformClick()
        ' With full information, player 1's 100 is copied into box 3, and boxes 2 and 3 stay
        ' disabled until the box is clicked again.
        F.txtFx1.Text = "100"
        Fx_Controles(F.txtFx1)
        Disparar(F.chkTransparencia, "OnClick", EventArgs.Empty)
        Assert.True(F.chkTransparencia.Checked)
        Assert.Equal("100", F.txtFx3.Text)
        Assert.False(F.txtFx2.Enabled)
        Assert.False(F.txtFx3.Enabled)
        Disparar(F.chkTransparencia, "OnClick", EventArgs.Empty)
        Assert.True(F.txtFx2.Enabled)
        Assert.True(F.txtFx3.Enabled)
    End Sub

    <Fact>
    Sub LaEvaluacionDelTerceroTrasElPrimerMovimiento()
        Dim F As Form1 = Principal()
        Elegir(F, 1)
        F.RadioButton4.PerformClick()
        F.chkMaximizer5.Checked = True
        ' Checked is cleared first so that the fired click leaves the box ticked; the second click
        ' unticks it, and the label goes from grey back to black.
        F.chkEvalPrimerMov.Checked = False
        Disparar(F.chkEvalPrimerMov, "OnClick", EventArgs.Empty)
        Assert.Equal(Color.Gray, F.lblValoracionC.ForeColor)
        ' The row stays the one played; the column is the third party's best reply to it.
        Dim Columna As Integer = Equilibrio(1).C
        Assert.Equal(Color.Green, F.DataGridView4.Item(Columna * 2, DecisionF).Style.BackColor)
        Disparar(F.chkEvalPrimerMov, "OnClick", EventArgs.Empty)
        Assert.Equal(Color.Black, F.lblValoracionC.ForeColor)
        Assert.Equal(Color.Green, F.DataGridView4.Item(DecisionC * 2, DecisionF).Style.BackColor)
        ' The third party's maximiser and the simultaneous order are restored for other tests.
        F.chkMaximizer5.Checked = False
        F.RadioButton3.PerformClick()
    End Sub

    <Fact>
    Sub LasParticipacionesSumanCien()
        Dim F As Form1 = Principal()
        ' Setting game 2 to 30 brings the total to 120, and any total other than 100 shows in red.
        F.DataGridView0.Item(2, 2).Value = 30
        Disparar(F.DataGridView0, "OnCellEndEdit", New DataGridViewCellEventArgs(2, 2))
        Assert.Equal("120", F.lblParticipaTotal.Text)
        Assert.Equal(Color.Red, F.lblParticipaTotal.ForeColor)
        ' Unticking "Participa" on the selected game leaves it out and shares 100 among the rest.
        F.DataGridView0.CurrentCell = F.DataGridView0.Item(2, 3)
        F.chkParticipa.Checked = True
        Disparar(F.chkParticipa, "OnClick", EventArgs.Empty)
        ' 11.11 is 100 / 9 and the later 10 is 100 / 10, so the asserts expect equal shares,
        ' rounded to two places, among the games that take part.
        Assert.Equal(0.0!, Juego(3).Individuos)
        Assert.Equal(11.11!, Juego(2).Individuos)
        Assert.Equal("100", F.lblParticipaTotal.Text)
        ' With nothing selected, ticking it puts every game back in.
        F.DataGridView0.ClearSelection()
        Disparar(F.chkParticipa, "OnClick", EventArgs.Empty)
        Assert.Equal(10.0!, Juego(3).Individuos)
        Assert.Equal(Color.Black, F.lblParticipaTotal.ForeColor)
    End Sub

    <Fact>
    Sub LaBarraCambiaElOrdenYLosAtributosDelJuego()
        Dim F As Form1 = Principal()
        Elegir(F, 1)
        ' Fijar selects a cell, clicks it and ends a scroll at Valor. Column 4 sets A_igual_B,
        ' whose bar then goes up to 3, and column 3 sets Simultaneo.
        Dim Fijar = Sub(Col As Integer, Fila As Integer, Valor As Integer)
                        F.DataGridView0.CurrentCell = F.DataGridView0.Item(Col, Fila)
                        Disparar(F.DataGridView0, "OnCellClick", New DataGridViewCellEventArgs(Col, Fila))
                        Disparar(F.hsbAtributosJuego, "OnScroll", New ScrollEventArgs(ScrollEventType.EndScroll, Valor))
                    End Sub
        Fijar(4, 2, 3)
        Assert.Equal(CByte(3), Juego(2).A_igual_B)
        Assert.Equal(3, F.hsbAtributosJuego.Maximum)
        Fijar(3, 4, 1)
        Assert.Equal(CByte(1), Juego(4).Simultaneo)
        ' Simultaneo 1 checks RadioButton4, and setting both attributes back to 0 checks
        ' RadioButton3 again.
        Assert.True(F.RadioButton4.Checked)
        Fijar(4, 2, 0)
        Fijar(3, 4, 0)
        Assert.True(F.RadioButton3.Checked)
    End Sub
End Class

Public Class ArchivoDeJuegosTests
    <Fact>
    Sub GuardarYCargarDevuelveLosMismosJuegos()
        Dim F As Form1 = Principal()
        Dim Ruta As String = IO.Path.Combine(IO.Path.GetTempPath(), "juegos_prueba.gms")
        ' Any file from an earlier run is deleted first, so the Exists check proves this save
        ' wrote it.
        IO.File.Delete(Ruta)
        ConArchivo(Ruta, AddressOf F.cmdSaveGames.PerformClick)
        Assert.True(IO.File.Exists(Ruta))
        Dim Pago As Single = PagoJ1(3, 1, 0, 0, 0), Nombre As String = Juego(3).Nombre
        ' A payoff, a name and game 9's row count are spoiled; loading must restore all three, and
        ' the name must reach grid column 1 as well.
        PagoJ1(3, 1, 0, 0, 0) = 0 : Juego(3).Nombre = "x" : Juego(9).Filas = 1
        ConArchivo(Ruta, AddressOf F.cmdLoadGames.PerformClick)
        Assert.Equal(Pago, PagoJ1(3, 1, 0, 0, 0))
        Assert.Equal(Nombre, Juego(3).Nombre)
        Assert.Equal(CByte(2), Juego(9).Filas)
        Assert.Equal(Nombre, F.DataGridView0.Item(1, 3).Value)
    End Sub
End Class
