' Event handlers for the world-settings panel of the form. They turn control choices into shared
' fields and calls into the simulation. Neighbourhood and payoff radio buttons, plus clicks on the
' 5x5 grid DataGridView9, each end in VecindariosSettings followed by Asignar25vecinos. The scroll
' bars store thresholds in shared fields and refresh their labels, and the iterations bar also
' sets the upper limit of the matches bar. Hovering over DataGridView2 builds tooltips from
' GenoType, Vecindario and Historial, giving per-species averages over the neighbours whose caste
' relation is enabled in CastasCopiables.
Partial Public Class Mundo_2
    Inherits System.Windows.Forms.Form


    Private Sub DataGridView7_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView7.CellClick
        'sender es el control que lanza el evento

        If DataGridView7.CurrentCell.ColumnIndex = 1 Then DataGridView7.ClearSelection()

        ' Row 0 is the header of a collapsible list, so clicking it switches the grid between full
        ' height (488) and a single row (25) instead of picking an entry.
        If e.RowIndex = 0 Then

            If DataGridView7.Height = 488 Then
                DataGridView7.Height = 25
            Else
                DataGridView7.Height = 488
            End If
            DataGridView7.ClearSelection()

        Else
            ' Any other row number becomes the selected entry, and row 0 then shows that entry's
            ' caste and gene.
            GeneSeleccionada = e.RowIndex
            Call Pinta_GeneCastaSeleccionada(GeneSeleccionada)
        End If

    End Sub
    ''' <summary>
    ''' Only repaints when N equals GeneSeleccionada; for any other N it just clears the selection
    ''' and leaves row 0 unchanged.
    ''' </summary>
    Public Sub Pinta_GeneCastaSeleccionada(ByVal N As Byte)

        'Si es la pedirá al click del dgv7, N mostrará la misma casta que GeneSeleccionada
        If GeneSeleccionada <> N Then
            DataGridView7.ClearSelection()
            Exit Sub
        End If

        Dim TempCasta As Byte = N
        ' Caste numbers are capped at 11, so ColorCasta is never indexed above 11; for example, N
        ' = 14 shows caste 11.
        If TempCasta > 11 Then TempCasta = 11

        DataGridView7.Item(1, 0).Value = TempCasta
        DataGridView7.Item(1, 0).Style.BackColor = ColorCasta(TempCasta)

        ' The gene is not capped, so N is offset by GenePoolBuffer into Gene; for example,
        ' GenePoolBuffer 100 and N 14 give Gene(114).
        Dim TempGene As Int16 = GenePoolBuffer + N

        DataGridView7.Item(2, 0).Value = Gene(TempGene).Nombre
        DataGridView7.Item(2, 0).Style.BackColor = Gene(TempGene).ColorinFondo
        DataGridView7.Item(2, 0).Style.ForeColor = Gene(TempGene).ColorinFuente

        DataGridView7.ClearSelection()

    End Sub

    Sub RadioButtonClick_2(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Neighbourhood type is 1, 2 or 4. If no button in a group is checked, its value stays 0.
        Dim RadioNeighbourhoodType As Byte
        Dim RadioPayOffDominant As Int16

        If RadioButton01.Checked Then
            RadioNeighbourhoodType = 1
            Call PintarVecindarioInterImit(416)
        ElseIf RadioButton02.Checked Then
            RadioNeighbourhoodType = 2
            Call PintarVecindarioInterImit(432)
        ElseIf RadioButton03.Checked Then
            RadioNeighbourhoodType = 4
            Call PintarVecindarioInterImit((2 ^ 9) - 1)
        End If

        If RadioButton04.Checked Then
            RadioPayOffDominant = -1
        ElseIf RadioButton05.Checked Then
            RadioPayOffDominant = 1
        ElseIf RadioButton06.Checked Then
            RadioPayOffDominant = 2
        ElseIf RadioButton07.Checked Then
            RadioPayOffDominant = 3
        ElseIf RadioButton08.Checked Then
            RadioPayOffDominant = 4
        End If

        ' Setting &H10 adds 16 to the type, the same value the manual grid edit sends alone; for
        ' example, type 2 sends 18.
        Call VecindariosSettings(RadioNeighbourhoodType Or &H10, RadioPayOffDominant)
        ' Neighbours are reassigned only after the new settings are stored.
        Call Asignar25vecinos()

        ' The neighbourhood size may have changed, so the matches limit derived from it is
        ' recalculated with the current iterations value.
        Call RotulosIteraciones("hsbIteraciones", hsbIteraciones.Value)
    End Sub
    Private Sub PintarVecindarioInterImit(ByVal Vecindario As Integer)
        ' The entry of Simetrias5x5 is a binary string parsed in base 2, and each bit marks one
        ' cell of the 5x5 grid.
        Dim Maquina As Integer = Convert.ToInt32(Simetrias5x5(Vecindario), 2)

        For y As Byte = 0 To 4
            For x As Byte = 0 To 4
                ' Bit y*5+x controls cell (x, y), read row by row; for example, cell (2, 2) is bit
                ' 12, value 4096.
                DataGridView9.Rows(y).Cells(x).Selected = Maquina And 2 ^ (y * 5 + x)
            Next
        Next
    End Sub
    Private Sub DataGridView9_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView9.CellMouseUp
        Dim RadioPayOffDominant As Int16

        If RadioButton04.Checked Then
            RadioPayOffDominant = -1
        ElseIf RadioButton05.Checked Then
            RadioPayOffDominant = 1
        ElseIf RadioButton06.Checked Then
            RadioPayOffDominant = 2
        ElseIf RadioButton07.Checked Then
            RadioPayOffDominant = 3
        ElseIf RadioButton08.Checked Then
            RadioPayOffDominant = 4
        End If

        ' After a hand edit of the grid, 16 is sent with no type bits, and the payoff mode is read
        ' the same way as in RadioButtonClick_2.
        Call VecindariosSettings(16, RadioPayOffDominant)
        Call Asignar25vecinos()
    End Sub
    Private Sub hsbIteraciones_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsbIteraciones.Scroll
        ' During Scroll the new position comes from e.NewValue. The bar's name chooses which label
        ' RotulosIteraciones updates.
        Call RotulosIteraciones(sender.Name, e.NewValue)
    End Sub
    Private Sub hsbMaxJugadas_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsbMaxJugadas.Scroll
        Call RotulosIteraciones(sender.Name, e.NewValue)
    End Sub
    '---------------------------------------------------------------------------------------------------------------------------------------------------------------

    Sub RotulosIteraciones(ByVal Nombre As String, ByVal NuevoValor As Int16)

        '1-de los hScrollBars
        If Nombre = "hsbIteraciones" Then
            lblIteraciones.Text = "Iterations: " & NuevoValor
            ' The matches bar allows iterations times (TamanioVecindario - 1); for example, 10
            ' iterations with TamanioVecindario 9 give a maximum of 80.
            hsbMaxJugadas.Maximum = NuevoValor * (TamanioVecindario - 1)
            ' The label reads the bar's Value after the new Maximum has been set.
            lblMaxJugadas.Text = "Matches: " & hsbMaxJugadas.Value
        ElseIf Nombre = "hsbMaxJugadas" Then
            lblMaxJugadas.Text = "Matches: " & NuevoValor
        Else
            ' Only the two scroll-bar names above are expected here; any other name reaches Stop.
            Stop
        End If

    End Sub
    Private Sub hsbMinimoVivir_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsbMinimoVivir.Scroll
        ' The bar holds tenths, so a position of 25 stores 2.5.
        MinimoParaVivir = hsbMinimoVivir.Value / 10
        lblMinimoVivir.Text = MinimoParaVivir
    End Sub

    Private Sub hsbCadaX_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsbCadaX.Scroll
        CadaXjugadas = hsbCadaX.Value
        lblCadaX.Text = CadaXjugadas
    End Sub
    Private Sub hsbMinimoReproducir_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsbMinimoReproducir.Scroll
        MinimoParaReproducir = hsbMinimoReproducir.Value
        lblMinimoReproducir.Text = MinimoParaReproducir
    End Sub
    Private Sub hsbMutaciones_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsbMutaciones.Scroll
        ' The bar holds thousandths; for example, 15 shows as 0.015.
        chkMutaciones.Text = "Mutations: " & e.NewValue / 1000
    End Sub

    Private Sub AjustaStepXY()
        ' The vertical bar is shown inverted as 4 minus its value, so a value of 1 shows as 3.
        lblStepXY.Text = hsbStepX.Value & " - " & (4 - vsbStepY.Value)
    End Sub
    ' During Scroll the bar's Value still holds the old value, so the new one comes from e.
    Private Sub RescaleTrackBar1Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs)
        lblStepXY.Text = e.NewValue & " - " & (4 - vsbStepY.Value)
    End Sub
    Private Sub RescaleTrackBar2Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs)
        ' Same inversion as AjustaStepXY, but using the vertical bar's new position.
        lblStepXY.Text = hsbStepX.Value & " - " & (4 - e.NewValue)
    End Sub
    Private Sub RadioButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton12.Click
        ' Gene view: the gene column replaces the caste column, and every map cell is renumbered.
        DataGridView7.Columns(1).Visible = False
        DataGridView7.Columns(2).Visible = True

        For y As Byte = 0 To Yn - 1
            For x As Byte = 0 To Xn - 1
                ' Cells are numbered from 1 row by row; for example, with Xn = 10, cell (3, 2)
                ' gets 2*10+3+1 = 24.
                DataGridView1.Item(x, y).Value = y * Xn + x + 1
            Next
        Next

        Call PintarMapa()

    End Sub
    Private Sub RadioButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton13.Click
        ' Caste view swaps the columns back and repaints without renumbering the map.
        DataGridView7.Columns(1).Visible = True
        DataGridView7.Columns(2).Visible = False
        Call PintarMapa()
    End Sub
    Private Sub lblStepXY_DoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblStepXY.DoubleClick
        ' Double-clicking the label sets the sector to the whole Xn by Yn grid before it is
        ' filled.
        PrimeraCeldaX = 0
        PrimeraCeldaY = 0
        UltimaCeldaX = Xn - 1
        UltimaCeldaY = Yn - 1

        PoblarSector()
    End Sub

    Private Sub DataGridView2_CellMouseEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellMouseEnter
        If tmrCheca.Enabled = True Then
            MessageBox.Show("Se ha metido en tmrCheca.Enabled = True.")
        End If

        Dim ColumnaY, FilaGen As Byte

        ColumnaY = e.ColumnIndex
        FilaGen = e.RowIndex

        ' Even rows hold player indices and show the parent. Odd rows describe the player held in
        ' the row above.
        If FilaGen Mod 2 = 0 Then
            DataGridView2.Item(ColumnaY, FilaGen).ToolTipText = "Hereda de " & GenoType.Individuo(CInt(DataGridView2.Item(ColumnaY, FilaGen).Value)).Padre
        Else
            Dim Toolp As String = InfoCelda_Dgv2(ColumnaY, FilaGen)
            DataGridView2.Item(ColumnaY, FilaGen).ToolTipText = Toolp
        End If

    End Sub

    ''' <summary>
    ''' Walks the 5x5 neighbourhood of the player in cell (2, 4). Neighbours whose flag in index 2
    ''' is 0 are skipped. Each opponent is counted once, and only if its caste relation is enabled
    ''' in CastasCopiables.
    ''' </summary>
    Private Function InfoCelda_Dgv2(ByVal Ccualquiera As Byte, ByVal Fcualquiera As Byte) As String

        Dim Jugador As Integer
        Dim EspeciesVistas(XnYn) As Byte

        Dim ComodeDiferenteEspecie As Integer

        Dim Especies As Byte = 0

        Dim Vive As Boolean
        ' Faces rows 1..Especies hold, per species, its id, the number of neighbours, their summed
        ' Puntos and their summed Puntos per Historial entry.
        Dim Faces(25, 3) As Single
        Dim Castas As Byte

        Dim oponente As Integer
        Dim ElTipodeCasta As Byte

        Dim Promedio As Single
        Dim Promedio2 As Single

        'El Dgv2 ha sido actualizado
        'El Dgv2 tiene guardado de cada jugador de qué especie y casta es el Vecino 0 (el más potente)
        Jugador = CInt(DataGridView2.Item(2, 4).Value)
        Vive = False

        For x As Byte = 0 To 4
            For y As Byte = 0 To 4
                If Vecindario(Jugador, x, y, 2) = 0 Then Continue For

                ' Castas acts as a flag for a new species. It is cleared when the linear search
                ' finds the species already listed.
                Castas = 1
                oponente = Vecindario(Jugador, x, y, 0)

                ElTipodeCasta = 0

                ' Equal castes test bit 1, a higher own caste tests bit 2, and a lower one tests
                ' bit 4; an unset bit leaves the opponent uncounted.
                If GenoType.Individuo(Jugador).CastaPresente = GenoType.Individuo(oponente).CastaPresente Then
                    ElTipodeCasta = CastasCopiables And 1
                ElseIf GenoType.Individuo(Jugador).CastaPresente > GenoType.Individuo(oponente).CastaPresente Then
                    ElTipodeCasta = CastasCopiables And 2
                ElseIf GenoType.Individuo(Jugador).CastaPresente < GenoType.Individuo(oponente).CastaPresente Then
                    ElTipodeCasta = CastasCopiables And 4
                End If

                If EspeciesVistas(oponente) = 0 And ElTipodeCasta > 0 Then
                    For t As Byte = 1 To Especies
                        If Faces(t, 0) = GenoType.Individuo(oponente).EspeciePasada Then
                            Faces(t, 1) += 1
                            Faces(t, 2) += GenoType.Individuo(oponente).Puntos
                            ' "/" is floating-point division, so a zero Historial entry gives
                            ' infinity or NaN instead of an exception.
                            Faces(t, 3) += GenoType.Individuo(oponente).Puntos / Historial(oponente, 0, 0)
                            Castas = 0
                            Exit For
                        End If
                    Next t

                    If Castas Then 'No la tiene apuntada como distinta
                        Especies += 1
                        Faces(Especies, 0) = GenoType.Individuo(oponente).EspeciePasada
                        Faces(Especies, 1) = 1
                        Faces(Especies, 2) = GenoType.Individuo(oponente).Puntos
                        Faces(Especies, 3) = GenoType.Individuo(oponente).Puntos / Historial(oponente, 0, 0)
                    End If

                    EspeciesVistas(oponente) = 1
                End If

            Next y
        Next x

        ' The odd row describes the player index stored in the row directly above it.
        ComodeDiferenteEspecie = DataGridView2.Item(Ccualquiera, Fcualquiera - 1).Value

        If EspeciesVistas(ComodeDiferenteEspecie) Then
            For g As Int32 = 1 To Especies
                If GenoType.Individuo(ComodeDiferenteEspecie).EspeciePasada = Faces(g, 0) Then

                    ' Example: two neighbours of one species with Puntos 12 and 18 and Historial 4
                    ' and 6 give Faces (id, 2, 30, 6), an average of 15 and 3 per interaction.
                    Promedio = Math.Round(Faces(g, 2) / Faces(g, 1), 2)
                    Promedio2 = Math.Round(Faces(g, 3) / Faces(g, 1), 2)

                    InfoCelda_Dgv2 = "Player: " & ComodeDiferenteEspecie & " | Casta: " & GenoType.Individuo(ComodeDiferenteEspecie).CastaPresente _
                        & " | Especie: " & GenoType.Individuo(ComodeDiferenteEspecie).EspeciePasada & vbCrLf _
                        & "MaxiMax: " & GenoType.Individuo(ComodeDiferenteEspecie).Puntos & " / " & Historial(ComodeDiferenteEspecie, 0, 0) _
                        & " = " & Math.Round(GenoType.Individuo(ComodeDiferenteEspecie).Puntos / Historial(ComodeDiferenteEspecie, 0, 0), 2) & vbCrLf _
                        & "Species average: " & Faces(g, 2) & " / " & Faces(g, 1) & " = " & Promedio _
                        & " -> Per interaction: " & Math.Round(Faces(g, 3), 2) & " / " & Faces(g, 1) & " = " & (Promedio2)
                    Exit For
                End If
            Next g
        Else
            ' Players not counted in the neighbourhood scan get only their caste and species.
            InfoCelda_Dgv2 = "Casta: " & GenoType.Individuo(ComodeDiferenteEspecie).CastaPresente _
                & " | Especie: " & GenoType.Individuo(ComodeDiferenteEspecie).EspeciePasada & " | No observado"
        End If
    End Function

    Private Sub chkPayOffDominant_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPayOffDominant.CheckedChanged
        ' The choice is copied to both checkboxes on Form1 before its equilibria are redrawn, so
        ' those are drawn with the new state.
        Form1.chkPayOffDominant1.Checked = chkPayOffDominant.Checked
        Form1.chkPayOffDominant2.Checked = chkPayOffDominant.Checked
        Form1.PintarEquilibrios()
    End Sub


    Private Sub cmdSaveWorldSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveWorldSettings.Click
        Call GuardarMundo()
    End Sub

    Private Sub cmdLoadWorldSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoadWorldSettings.Click
        Call CargarMundo()
    End Sub


End Class
