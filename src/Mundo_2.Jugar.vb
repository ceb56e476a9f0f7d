' Runs one generation of the neighbourhood game on the grid of individuals and handles the grid
' events that inspect or repaint it. JugarAutomaticamente clears the per-generation histories,
' pairs each individual with the neighbours listed in Vecindario, picks a game and a role order
' for each pair, records both moves in Historial, adds payoffs and caste tallies in Cuota, then
' applies the chosen update rule, optional mutation and a redraw. The DataGridView1 mouse handlers
' record a first and a last cell so PoblarSector can paint a species or caste over that rectangle.
' The DataGridView3 and DataGridView5 handlers browse the play histories filled by
' LlenarHistorial, and a DataGridView3 click loads the rival's history into DataGridView5.
Imports System.Math


Partial Public Class Mundo_2
    Inherits System.Windows.Forms.Form

    Private Sub JugarAutomaticamente()

        Dim x As Byte
        Dim y As Byte
        ' Pass 1 sweeps columns 1 to XnYn; pass 2 is set below to run from 1 To 0, so its loop
        ' body never runs.
        Dim maxColumnas(2) As Integer
        Dim primeraColumna(2) As Integer
        Dim Estrategia1 As Short
        Dim Estrategia2 As Short
        Dim estrategia As Byte
        Dim ciclos As Byte
        Dim fila As Byte
        Dim Jugador2 As Short
        Dim jugada As Short
        Dim NroJuego As Short
        Dim indJuego As Byte
        Dim Sorteo As Single
        Dim Acumulado As Single
        Dim TipoJuego As Byte
        Dim Invertir As Byte
        Dim Regla As Byte
        Dim CastaJ1 As Byte
        Dim CastaJ2 As Byte
        Dim CasitaJ1 As Short
        Dim CasitaJ2 As Short
        Dim TurnoJ1 As Short
        Dim TurnoJ2 As Short
        Dim JugadaJ1 As Short
        Dim JugadaJ2 As Short
        Dim ValorJ1 As Single
        Dim ValorJ2 As Single
        Dim CastaCasitaJ1 As Byte
        Dim CastaCasitaJ2 As Byte
        Dim Resto As Single
        Dim Recurso As Long

        ' Start of the timing that lblTiempo shows in seconds, to six decimals, at the end.
        start_time = Now
        Generacion += 1
        ' Generacion indexes the first dimension of Cuota and Recuento, which hold 1000
        ' generations; on reaching 1001 it wraps to 1 and both tables are cleared by ReDim.
        If Generacion = 1001 Then
            Generacion = 1
            ReDim Cuota(1000, 11, 2)
            ReDim Recuento(1000, 30, 1)
        End If
        ' The species each individual starts with is kept in EspeciePasada for the history views,
        ' and Puntos restarts so the survival test below averages only this generation's payoffs.
        For i = 1 To XnYn
            Individuo(i).EspeciePasada = Individuo(i).EspeciePresente
            Individuo(i).Puntos = 0
        Next

        ' WorkingSet64 is in bytes, so dividing twice by 1024 gives megabytes: 157286400 bytes
        ' shows as 150.
        Recurso = System.Math.Round(Process.GetCurrentProcess().WorkingSet64 / 1024 / 1024)
        lblConsumo.Text = Recurso & " Mb"

        ' The histories are rebuilt zeroed each generation, so every individual starts at play
        ' count 0 and can store at most 192 turns.
        ReDim Historial(XnYn, 192, 6)
        ReDim HistorialEvaluacion(XnYn, 192)
        ReDim HistorialVectores(XnYn, 192)

        NroJuego = -1

        ' Unless RadioButton04 is checked, the neighbour lists are redrawn at random before the
        ' plays.
        If RadioButton04.Checked = False Then Asignar25vecinosAzar()

        Cuota(Generacion, 0, 0) = 0 'Resets the global coopetition edge to zero at each repetition
        Cuota(Generacion, 0, 1) = 0

        primeraColumna(1) = 1
        maxColumnas(1) = XnYn
        primeraColumna(2) = 1
        maxColumnas(2) = 0

        ' Each cycle visits all 12 neighbour slots of every column; an individual also plays when
        ' it is another's neighbour, so its play count can grow faster than the cycle count.
        For ciclos = 1 To hsbIteraciones.Value 'Ciclos

            ' Worked example: fila 7 gives x = Int(1.4) = 1 and y = 2; fila 10 and 11 give x = 2
            ' with y = 0 and 1, so block 2 uses only two rows.
            For fila = 0 To 11
                x = Int(fila / 5) 'x lleva el número de bloque correspondiente. (=0, 1 ó 2)
                y = fila - x * 5 'y lleva la correspondiente fila dentro de cada bloque. (=0,1,2,3,4)

                For estrategia = 1 To 2
                    Estrategia1 = primeraColumna(estrategia)
                    Estrategia2 = maxColumnas(estrategia)

                    For col = Estrategia1 To Estrategia2 'columnas
                        ' Element 1 of a neighbour slot flags whether it is in use; element 0
                        ' holds the neighbour's individual number.
                        If Vecindario(col, x, y, 1) <> 0 Then
                            Jugador2 = Vecindario(col, x, y, 0)
                            ' A pair is skipped once either side has reached the hsbMaxJugadas
                            ' cap; each game adds exactly one to both counts, so a count meets the
                            ' cap exactly rather than passing it.
                            If Historial(col, 0, 0) = hsbMaxJugadas.Value Or Historial(Jugador2, 0, 0) = hsbMaxJugadas.Value Then GoTo siguienteIteracion

                            ' An individual that is dead now, or was dead when the generation
                            ' began, never plays.
                            If Individuo(col).EspeciePresente = GeneMorto Or Individuo(Jugador2).EspeciePresente = GeneMorto Then GoTo siguienteIteracion
                            If Individuo(col).EspeciePasada = GeneMorto Or Individuo(Jugador2).EspeciePasada = GeneMorto Then GoTo siguienteIteracion

                            ' Survival is tested only when the play count is a non-zero multiple
                            ' of CadaXjugadas: with CadaXjugadas = 10, 20 plays and 30 points the
                            ' average is 1.5, and if MinimoParaVivir is 2 the individual is marked
                            ' dead and this pair is skipped.
                            Resto = Historial(col, 0, 0) Mod CadaXjugadas
                            If Resto = 0 Then
                                If Historial(col, 0, 0) <> 0 Then
                                    If Individuo(col).Puntos / Historial(col, 0, 0) < MinimoParaVivir Then
                                        Individuo(col).EspeciePresente = GeneMorto
                                        GoTo siguienteIteracion
                                    End If
                                End If
                            End If
                            ' Same test for the neighbour; col is tested first, so if both fail
                            ' only col dies on this visit.
                            Resto = Historial(Jugador2, 0, 0) Mod CadaXjugadas
                            If Resto = 0 Then
                                If Historial(Jugador2, 0, 0) <> 0 Then
                                    If Individuo(Jugador2).Puntos / Historial(Jugador2, 0, 0) < MinimoParaVivir Then
                                        Individuo(Jugador2).EspeciePresente = GeneMorto
                                        GoTo siguienteIteracion
                                    End If
                                End If
                            End If

                            ' With linked games, the latest game col played against this same
                            ' neighbour is reused, found by searching its history from the newest
                            ' turn backwards.
                            NroJuego = 0
                            If Form1.chkLinkedGame.Checked Then
                                For jugada = Historial(col, 0, 0) To 1 Step -1
                                    If Historial(col, jugada, 0) = Jugador2 Then
                                        NroJuego = Historial(col, jugada, 2)
                                        Exit For
                                    End If
                                Next
                            End If

                            ' Otherwise a game is drawn by roulette over the Individuos
                            ' percentages of games 1 to 10: with 30, 0 and 70, a draw of 45 passes
                            ' game 1 (45 > 30), skips the empty game 2 and stops at game 3, where
                            ' the running total reaches 100.
                            If NroJuego = 0 Then
                                Sorteo = Rnd() * 100
                                Acumulado = 0
                                For indJuego = 1 To 10
                                    Acumulado += Juego(indJuego).Individuos
                                    If Juego(indJuego).Individuos <> 0 Then
                                        If Sorteo <= Acumulado Then
                                            NroJuego = indJuego
                                            Exit For
                                        End If
                                    End If
                                Next
                            End If

                            ' Value 0 makes both players choose without seeing the other, 1 lets
                            ' player 1 choose first and 2 lets player 2 choose first, as the
                            ' branches below show; 3 picks one of these three at random for each
                            ' game.
                            TipoJuego = Juego(NroJuego).Simultaneo
                            If TipoJuego = 3 Then TipoJuego = Int(Rnd() * 3)

                            ' col takes role 1 and the neighbour role 2 unless the caste rule
                            ' below swaps them.
                            CasitaJ1 = col
                            CasitaJ2 = Jugador2
                            Invertir = 0
                            CastaJ1 = Individuo(col).CastaPresente
                            CastaJ2 = Individuo(Jugador2).CastaPresente
                            ' Same-caste pairs follow A_igual_B and the others A_diferente_B: rule
                            ' 1 always swaps, 2 swaps with probability one half, 3 cancels the
                            ' game, and any value without a branch keeps the order.
                            If CastaJ1 = CastaJ2 Then
                                Regla = Juego(NroJuego).A_igual_B
                                If Regla = 1 Then
                                    Invertir = 1
                                ElseIf Regla = 2 Then
                                    Invertir = Int(Rnd() * 2)
                                ElseIf Regla = 3 Then
                                    GoTo siguienteIteracion
                                End If
                            Else
                                Regla = Juego(NroJuego).A_diferente_B
                                If Regla = 1 Then
                                    Invertir = 1
                                ElseIf Regla = 2 Then
                                    Invertir = Int(Rnd() * 2)
                                ElseIf Regla = 3 Then
                                    GoTo siguienteIteracion
                                ElseIf Regla = 4 Then
                                    ' The castes differ here, so rule 4 gives role 1 to the higher
                                    ' caste number: col in caste 2 against caste 5 swaps, and the
                                    ' caste 5 neighbour becomes player 1.
                                    If CastaJ1 <= CastaJ2 Then Invertir = 1
                                ElseIf Regla = 5 Then
                                    ' Rule 5 is the reverse: the lower caste number takes role 1.
                                    If CastaJ1 >= CastaJ2 Then Invertir = 1
                                End If
                            End If
                            If Invertir = 1 Then
                                CasitaJ1 = Jugador2
                                CasitaJ2 = col
                            End If

                            'Actualizar historiales y puntos ganados en cada partida.
                            TurnoJ1 = Historial(CasitaJ1, 0, 0) + 1
                            TurnoJ2 = Historial(CasitaJ2, 0, 0) + 1
                            ' Each history row, at the play count plus one, holds the rival in
                            ' element 0, the rival's own row for this game in 1, the game in 2,
                            ' the order seen from this side in 3, the role (0 or 1) in 4, and in 5
                            ' and 6 the own and rival moves stored plus one, so 0 can mean not yet
                            ' known.
                            Historial(CasitaJ1, TurnoJ1, 0) = CasitaJ2
                            Historial(CasitaJ2, TurnoJ2, 0) = CasitaJ1
                            Historial(CasitaJ1, TurnoJ1, 1) = TurnoJ2
                            Historial(CasitaJ2, TurnoJ2, 1) = TurnoJ1
                            Historial(CasitaJ1, TurnoJ1, 2) = NroJuego
                            Historial(CasitaJ2, TurnoJ2, 2) = NroJuego
                            Historial(CasitaJ1, TurnoJ1, 3) = TipoJuego
                            ' Order types 1 and 2 are mirrored for player 2, since going first for
                            ' one side is going second for the other.
                            If TipoJuego = 0 Then
                                Historial(CasitaJ2, TurnoJ2, 3) = 0
                            ElseIf TipoJuego = 1 Then
                                Historial(CasitaJ2, TurnoJ2, 3) = 2
                            ElseIf TipoJuego = 2 Then
                                Historial(CasitaJ2, TurnoJ2, 3) = 1
                            Else
                                Stop
                            End If
                            Historial(CasitaJ1, TurnoJ1, 4) = 0
                            Historial(CasitaJ2, TurnoJ2, 4) = 1
                            ' The turn indexes drop back to the current counts and each is raised
                            ' again only after that player's move is chosen, so Historial(...,0,0)
                            ' does not yet include the new game while Promedios and JuegoVirtual
                            ' run for that player.
                            TurnoJ1 -= 1
                            TurnoJ2 -= 1

                            ' Both players are evaluated before either count advances, and -1 is
                            ' passed as the rival move because none is known yet.
                            If TipoJuego = 0 Then
                                Promedios(CasitaJ1, CasitaJ2)
                                Promedios(CasitaJ2, CasitaJ1)
                                JugadaJ1 = JuegoVirtual(NroJuego, CasitaJ1, CasitaJ2, 0, -1, 1)
                                JugadaJ2 = JuegoVirtual(NroJuego, CasitaJ1, CasitaJ2, 0, -1, 2)
                                TurnoJ1 += 1
                                Historial(CasitaJ1, 0, 0) = TurnoJ1
                                TurnoJ2 += 1
                                Historial(CasitaJ2, 0, 0) = TurnoJ2
                                Historial(CasitaJ1, TurnoJ1, 5) = JugadaJ1 + 1
                                Historial(CasitaJ1, TurnoJ1, 6) = JugadaJ2 + 1
                                Historial(CasitaJ2, TurnoJ2, 5) = JugadaJ2 + 1
                                Historial(CasitaJ2, TurnoJ2, 6) = JugadaJ1 + 1
                            ElseIf TipoJuego = 1 Then
                                ' Player 1 moves first: its row is closed with the rival move
                                ' still 0, player 2's next row is prefilled with player 1's move,
                                ' then player 2 chooses with JugadaJ1 passed in, and the rival
                                ' move in player 1's row is filled in last.
                                Promedios(CasitaJ1, CasitaJ2)
                                JugadaJ1 = JuegoVirtual(NroJuego, CasitaJ1, CasitaJ2, 1, -1, 1)
                                TurnoJ1 += 1
                                Historial(CasitaJ1, 0, 0) = TurnoJ1
                                Historial(CasitaJ1, TurnoJ1, 5) = JugadaJ1 + 1
                                Historial(CasitaJ1, TurnoJ1, 6) = 0
                                ' TurnoJ2 + 1 is the row that becomes player 2's turn once its
                                ' count is raised a few lines down.
                                Historial(CasitaJ2, TurnoJ2 + 1, 5) = 0
                                Historial(CasitaJ2, TurnoJ2 + 1, 6) = JugadaJ1 + 1
                                Promedios(CasitaJ2, CasitaJ1)
                                JugadaJ2 = JuegoVirtual(NroJuego, CasitaJ1, CasitaJ2, 1, JugadaJ1, 2)
                                TurnoJ2 += 1
                                Historial(CasitaJ2, 0, 0) = TurnoJ2
                                Historial(CasitaJ1, TurnoJ1, 6) = JugadaJ2 + 1
                                Historial(CasitaJ2, TurnoJ2, 5) = JugadaJ2 + 1
                            ElseIf TipoJuego = 2 Then
                                ' Mirror of the previous branch, with player 2 moving first and
                                ' player 1 answering with JugadaJ2 passed in.
                                Promedios(CasitaJ2, CasitaJ1)
                                JugadaJ2 = JuegoVirtual(NroJuego, CasitaJ1, CasitaJ2, 2, -1, 2)
                                TurnoJ2 += 1
                                Historial(CasitaJ2, 0, 0) = TurnoJ2
                                Historial(CasitaJ1, TurnoJ1 + 1, 5) = 0
                                Historial(CasitaJ1, TurnoJ1 + 1, 6) = JugadaJ2 + 1
                                Historial(CasitaJ2, TurnoJ2, 5) = JugadaJ2 + 1
                                Historial(CasitaJ2, TurnoJ2, 6) = 0
                                Promedios(CasitaJ1, CasitaJ2)
                                JugadaJ1 = JuegoVirtual(NroJuego, CasitaJ1, CasitaJ2, 2, JugadaJ2, 1)
                                TurnoJ1 += 1
                                Historial(CasitaJ1, 0, 0) = TurnoJ1
                                Historial(CasitaJ1, TurnoJ1, 5) = JugadaJ1 + 1
                                Historial(CasitaJ2, TurnoJ2, 6) = JugadaJ1 + 1
                            Else
                                Stop
                            End If

                            ' Whatever slot 0 of HistorialVectores holds after the moves are
                            ' chosen is stored against the turn just played, for each player.
                            HistorialVectores(CasitaJ1, TurnoJ1) = HistorialVectores(CasitaJ1, 0)
                            HistorialVectores(CasitaJ2, TurnoJ2) = HistorialVectores(CasitaJ2, 0)

                            ' Payoffs are looked up with both moves, scaled by MultiPor and added
                            ' to whoever held each role, so after a swap col receives the role-2
                            ' payoff.
                            Individuo(CasitaJ1).Puntos += PagoJ1(NroJuego, JugadaJ1, JugadaJ2, 0, 0) * MultiPor
                            Individuo(CasitaJ2).Puntos += PagoJ2(NroJuego, JugadaJ1, JugadaJ2, 0, 0) * MultiPor

                            ' Valorar rates each role's outcome using FxControl and MaxControl;
                            ' these ratings, not the payoffs, feed the caste tallies.
                            ValorJ1 = Valorar(NroJuego, 1, JugadaJ1, JugadaJ2, FxControl, MaxControl)
                            ValorJ2 = Valorar(NroJuego, 2, JugadaJ1, JugadaJ2, FxControl, MaxControl)

                            CastaCasitaJ1 = Individuo(CasitaJ1).CastaPresente
                            CastaCasitaJ2 = Individuo(CasitaJ2).CastaPresente
                            ' For each caste, element 0 of Cuota counts plays and element 1 sums
                            ' ratings; row 0 gathers both players of every game, hence its count
                            ' rises by 2 per game.
                            Cuota(Generacion, CastaCasitaJ1, 0) += 1
                            Cuota(Generacion, CastaCasitaJ1, 1) += ValorJ1
                            Cuota(Generacion, CastaCasitaJ2, 0) += 1
                            Cuota(Generacion, CastaCasitaJ2, 1) += ValorJ2
                            Cuota(Generacion, 0, 0) += 2
                            Cuota(Generacion, 0, 1) = Cuota(Generacion, 0, 1) + ValorJ1 + ValorJ2
                        End If
siguienteIteracion:
                    Next
                Next
            Next
        Next

        ' After all cycles the castes are counted and one update rule runs: Select Case True takes
        ' the first checked option, and MejorPromedio runs when neither RadioButton09 nor
        ' RadioButton10 is checked.
        RecuentoCastas()
        Select Case True
            Case RadioButton09.Checked = True
                ReglaMaxiMax()
            Case RadioButton10.Checked = True
                ReplicatorDynamics()
            Case Else
                MejorPromedio()
        End Select

        ' The scroll value is read as parts per thousand, so 25 gives a mutation rate of 0.025.
        If chkMutaciones.Checked = True Then Mutar(hsbMutaciones.Value / 1000)

        RecuentoEspecies()
        ' The individual in DataGridView2 row 4, column 2 is marked again so the neighbourhood
        ' view follows the updated grid.
        MarcarVecindario(DataGridView2.Item(2, 4).Value, True, 0)
        ' Historial was rebuilt, so the central player's plays are listed again and the rival's
        ' old ones dropped.
        LlenarHistorial(DataGridView4.Columns(0).HeaderText, DataGridView3, DataGridView4)
        DataGridView5.RowCount = 0

        PintarMapa()
        ' Shows the global play count and the average rating per play, rounded to four places: 400
        ' plays summing 130 show as 400 -> 0.325.
        lblCoopGlobal.Text = Cuota(Generacion, 0, 0) & " -> " & Math.Round(Cuota(Generacion, 0, 1) / Cuota(Generacion, 0, 0), 4)
        stop_time = Now
        elapsed_time = stop_time.Subtract(start_time)
        lblTiempo.Text = elapsed_time.TotalSeconds.ToString("0.000000")

        lblGeneracion.Text = CInt(Generacion)

    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        ' Filtro is the header-filter flag of DataGridView3; clearing it makes the next header
        ' click there filter rather than unfilter.
        Filtro = False
        DataGridView1.ClearSelection()
        ' The cell shows the caste in the classes view, so the individual comes from its place.
        MarcarVecindario(e.RowIndex * Xn + e.ColumnIndex + 1, False, 0)

    End Sub

    Private Sub DataGridView1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseDown

        ' A right-click on the map opens the Busquedas window, restoring it if minimised and
        ' bringing it forward.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Busquedas.Show()
            Busquedas.WindowState = FormWindowState.Normal
            Busquedas.BringToFront()
        End If

    End Sub

    Private Sub DataGridView1_CellMouseDown(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDown

        ' The press cell and time are kept so CellMouseUp can tell a drag-fill from a plain click.
        PrimeraCeldaX = e.ColumnIndex
        PrimeraCeldaY = e.RowIndex
        start_time_mouse = Now

    End Sub

    Private Sub DataGridView1_CellMouseUp(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseUp

        ' The end cell is read from CurrentCell, which CellMouseEnter moves while the left button
        ' is held; a hold over 500 ms fills the rectangle from the press cell to this one, e.g.
        ' pressing on (2,3) and releasing on (6,5) after 0.8 s.
        UltimaCeldaY = DataGridView1.CurrentCell.RowIndex
        UltimaCeldaX = DataGridView1.CurrentCell.ColumnIndex
        stop_time_mouse = Now
        elapsed_time_mouse = stop_time_mouse.Subtract(start_time_mouse)

        If elapsed_time_mouse.TotalMilliseconds > 500 Then
            PoblarSector()
        Else
            DataGridView1.ClearSelection()
        End If

    End Sub

    Private Sub DataGridView1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.MouseLeave

        Dim a As Integer
        Dim SeleccionX As Short
        Dim SeleccionY As Short
        ' The grid is scanned row by row: the first selected cell met becomes the start corner and
        ' the one that brings the count to SelectedCells.Count the end corner, so a rectangular
        ' selection is filled from top-left to bottom-right; with no selection nothing happens.
        For SeleccionY = 0 To Yn - 1
            For SeleccionX = 0 To Xn - 1
                If a = 0 Then
                    If DataGridView1(SeleccionX, SeleccionY).Selected Then
                        PrimeraCeldaX = SeleccionX
                        PrimeraCeldaY = SeleccionY
                    End If
                End If
                ' Only selected cells, the first included, are counted and checked, so one
                ' selected cell is a sector of its own.
                If DataGridView1(SeleccionX, SeleccionY).Selected Then
                    a += 1
                    If a = DataGridView1.SelectedCells.Count Then
                        UltimaCeldaX = SeleccionX
                        UltimaCeldaY = SeleccionY

                        PoblarSector()

                        Exit Sub
                    End If
                End If
            Next SeleccionX
        Next SeleccionY

    End Sub

    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp

        ' A key that moves the current cell replays the click logic on the new cell.
        Dim e2 As New DataGridViewCellEventArgs(DataGridView1.CurrentCell.ColumnIndex, DataGridView1.CurrentCell.RowIndex)
        DataGridView1_CellClick(DataGridView1, e2)

    End Sub

    Private Sub DataGridView1_CellMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellMouseEnter

        Dim X As Short = e.ColumnIndex
        Dim Y As Byte = e.RowIndex
        ' Same numbering as the click handlers: row times Xn, plus column, plus one.
        Dim IndividuoNro As Integer = CShort(Y * Xn + X) + 1

        DataGridView1(X, Y).ToolTipText = "     " & IndividuoNro & " | Casta: " & Individuo(IndividuoNro).CastaPresente
        ' Mono does not select while dragging, so the cell under the held button becomes the current one.
        If Control.MouseButtons = MouseButtons.Left Then DataGridView1.CurrentCell = DataGridView1(X, Y)

    End Sub

    Private Sub PoblarSector()

        Dim GenePos As Short
        Dim menorPasado As Boolean = False

        ' The selected gene sits past the pool at GenePoolBuffer + GeneSeleccionada; if a pool
        ' entry is already the same species, that position is reused.
        For genes = 1 To GenoType.GenePoolBuffer
            If MismaEspecie(GenoType.GenePoolBuffer + GeneSeleccionada, genes) Then
                GenePos = genes
                menorPasado = True
                Exit For
            End If
        Next

        If menorPasado = False Then
            ' Otherwise the first pool slot with no individuals receives a copy; if every slot is
            ' in use the loop ends at GenePoolBuffer + 1 and execution stops.
            For GenePos = 1 To GenoType.GenePoolBuffer
                If Gene(GenePos).Individuos = 0 Then
                    Exit For
                End If
            Next
            If GenePos > GenoType.GenePoolBuffer Then Stop
            GenoType.CopiarGene(GenoType.GenePoolBuffer + GeneSeleccionada, GenePos)
        End If

        Dim EjeX As Short
        Dim EjeY As Short
        Dim IncEjeX As Short
        Dim IncEjeY As Short
        Dim IndividuoNro As Short
        ' Steps come from the scroll bars, the vertical one read inverted (value 3 gives step 1),
        ' and are negated when the drag went left or up so the For loops still end at the release
        ' cell.
        IncEjeX = hsbStepX.Value
        IncEjeY = 4 - vsbStepY.Value
        If UltimaCeldaX < PrimeraCeldaX Then IncEjeX = -IncEjeX
        If UltimaCeldaY < PrimeraCeldaY Then IncEjeY = -IncEjeY


        For EjeY = PrimeraCeldaY To UltimaCeldaY Step IncEjeY
            For EjeX = PrimeraCeldaX To UltimaCeldaX Step IncEjeX

                ' In this view each cell's value is the individual number; GeneSeleccionada 21
                ' writes GeneEdit + 1 instead of the pool position.
                If RadioButton12.Checked = True Then
                    IndividuoNro = DataGridView1.Item(EjeX, EjeY).Value
                    Individuo(IndividuoNro).EspeciePresente = GenePos
                    If GeneSeleccionada = 21 Then Individuo(IndividuoNro).EspeciePresente = GeneEdit + 1
                Else
                    ' Here the individual comes from the cell position and gets the caste typed in
                    ' DataGridView7; caste 11 also marks it dead and shows it in italics.
                    IndividuoNro = EjeY * Xn + EjeX + 1
                    Individuo(IndividuoNro).CastaPresente = DataGridView7.Item(1, 0).Value
                    DataGridView1.Item(EjeX, EjeY).Style.Font = MiSmall
                    If DataGridView7.Item(1, 0).Value = 11 Then
                        Individuo(IndividuoNro).EspeciePresente = GeneMorto
                        DataGridView1.Item(EjeX, EjeY).Style.Font = MiItalicPeque
                    End If
                End If
            Next
        Next

        DataGridView1.ClearSelection()
        ' Column 1 of this generation's Recuento is cleared for all 30 entries before
        ' RecuentoEspecies and PintarMapa run on the edited grid.
        For c As Short = 1 To 30
            Recuento(Generacion, c, 1) = 0
        Next

        RecuentoEspecies()
        PintarMapa()

    End Sub

    Private Sub DataGridView2_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        DataGridView2.ClearSelection()
        ' Odd rows show information for the clicked cell; even rows hold individual numbers whose
        ' neighbourhood is marked.
        If e.RowIndex Mod 2 <> 0 Then
            lblInfo.Text = InfoCelda_Dgv2(e.ColumnIndex, e.RowIndex)
        Else
            MarcarVecindario(DataGridView2.CurrentCell.Value, False, 0)
        End If
    End Sub

    Private Sub DataGridView3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyUp

        If DataGridView3.CurrentCell Is Nothing Then Exit Sub
        ' Keyboard moves are treated as a click in column 0 of the new row, which shows that play.
        Dim e2 As New DataGridViewCellEventArgs(0, DataGridView3.CurrentCell.RowIndex)
        DataGridView3_CellClick(DataGridView3, e2)

    End Sub

    Private Sub DataGridView3_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellClick

        If DataGridView3.RowCount = 0 Then Exit Sub

        Dim CasillaCol As Byte
        Dim EspAnterior As Short
        Dim CasillaAnt As Byte
        Dim CasillaAct As Byte
        Dim NuevaEsp As Short
        Dim ValorActBuscado As String
        Dim FilaAnterior As Byte
        Dim generacionDatagrid As Short
        CasillaAct = DataGridView3.CurrentCell.RowIndex
        ' A header click toggles a filter: the first hides every row whose value in that column
        ' differs from the current row's, and the next shows all rows again.
        If e.RowIndex = -1 Then

            If Filtro = False Then
                Filtro = True
                ValorActBuscado = DataGridView3.Item(e.ColumnIndex, CasillaAct).Value
                For fila = 0 To DataGridView3.RowCount - 1
                    If DataGridView3.Item(e.ColumnIndex, fila).Value <> ValorActBuscado Then
                        DataGridView3.Rows(fila).Visible = False
                    End If
                Next
            ElseIf Filtro = True Then
                Filtro = False
                For fila = 0 To DataGridView3.RowCount - 1
                    DataGridView3.Rows(fila).Visible = True
                Next
            End If
            Exit Sub

        End If

        ' CasillaAnt is the 1-based row; column 1 holds the rival's individual number and column 2
        ' the 1-based row of the same game in that individual's list.
        CasillaAnt = e.RowIndex + 1
        CasillaCol = e.ColumnIndex

        ' The header of DataGridView4's first column holds the individual whose history is listed;
        ' its EspeciePasada, copied before the plays, supplies the settings shown below.
        generacionDatagrid = DataGridView4.Columns(0).HeaderCell.Value
        EspAnterior = Individuo(generacionDatagrid).EspeciePasada
        NuevaEsp = DataGridView3.Item(1, CasillaAnt - 1).Value
        FilaAnterior = DataGridView3.Item(2, CasillaAnt - 1).Value

        ' Column 1 marks the rival's neighbourhood at that game, later columns only clear the
        ' selection, and column 0 opens the play in detail.
        If CasillaCol = 1 Then
            MarcarVecindario(NuevaEsp, False, FilaAnterior - 1)
        ElseIf CasillaCol > 1 Then
            DataGridView3.ClearSelection()
        Else

            '---------------------------------------------------------------------------
            Grado_y_Max(txtGrado2, Gene(EspAnterior).PropiaGrado(13) * 10, Gene(EspAnterior).PropiaMax(13) <> 0)
            txtFx2.Text = Gene(EspAnterior).PropiaFx(13)
            Fx_Controles(txtFx2)
            lblFlechaLarga1.Visible = True
            lblFlechaLarga2.Visible = False
            VerJugada(DataGridView3)
            ' The rival's history goes into DataGridView5, and the row of the same game is made
            ' current and tinted in columns 2 to 14.
            LlenarHistorial(NuevaEsp, DataGridView5, DataGridView6)
            DataGridView5.CurrentCell = DataGridView5.Item(0, FilaAnterior - 1)
            For x As Byte = 2 To 14
                DataGridView5.Item(x, FilaAnterior - 1).Style.BackColor = Color.BlanchedAlmond
            Next
            MarcarEvaluadas()
            '---------------------------------------------------------------------------
        End If

    End Sub

    Private Sub DataGridView5_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView5.KeyUp

        If DataGridView5.CurrentCell Is Nothing Then Exit Sub
        Dim e2 As New DataGridViewCellEventArgs(0, DataGridView5.CurrentCell.RowIndex)
        DataGridView5_CellClick(DataGridView5, e2)

    End Sub

    Private Sub DataGridView5_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView5.CellClick

        Dim Fila As Integer = e.RowIndex
        Dim CasillaCol As Byte = e.ColumnIndex

        ' Header clicks do nothing in this grid.
        If Fila = -1 Then Exit Sub

        ' Column 1 marks the neighbourhood of the individual in that row at its listed row minus
        ' one; column 0 shows the play and switches to the second arrow.
        If CasillaCol = 1 Then
            MarcarVecindario(DataGridView5.Item(1, Fila).Value, False, DataGridView5.Item(2, Fila).Value - 1)
        ElseIf CasillaCol <> 0 Then
            DataGridView5.ClearSelection()
        Else
            lblFlechaLarga1.Visible = False
            lblFlechaLarga2.Visible = True
            VerJugada(DataGridView5)
        End If

    End Sub

End Class
