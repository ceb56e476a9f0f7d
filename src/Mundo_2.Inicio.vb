' Builds and drives a form that shows a world of Xn by Yn cells, where each cell holds an
' Individuo linked to a Gene (species) record and a caste. The Load handler must run first: it
' sizes the shared history arrays, creates the Especie and Substancia objects, fills the gene pool
' and only then lays out the grids, whose cells read Gene and Individuo. PintarMapa recolours the
' map from Individuo by species or by caste. cmdNuevoMundo rebuilds the world and clears the
' counters. cmdJugar either plays once or starts and stops tmrCheca, whose ticks call
' JugarAutomaticamente while DataGridView2's CellMouseEnter handler is detached.
Partial Public Class Mundo_2
    Inherits System.Windows.Forms.Form

    Private Sub Mundo_2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        EnableDoubleBuffered(DataGridView1)
        EnableDoubleBuffered(DataGridView2)
        EnableDoubleBuffered(DataGridView3)
        EnableDoubleBuffered(DataGridView5)
        EnableDoubleBuffered(DataGridView8)


        RebuscarControles(Me)

        Dim j, i As Byte
        Dim Elemento As GroupBox
        ' Controls("GroupBox" & j) looks only among the form's direct children, and the For Each
        ' casts every child of GroupBox1 and GroupBox2 to RadioButton, so those boxes must hold
        ' nothing but radio buttons.
        For j = 1 To 2
            Elemento = Controls("GroupBox" & CStr(j))
            For Each ct As RadioButton In Elemento.Controls
                AddHandler ct.Click, AddressOf RadioButtonClick_2
            Next
        Next
        AddHandler hsbStepX.Scroll, AddressOf RescaleTrackBar1Scroll
        AddHandler vsbStepY.Scroll, AddressOf RescaleTrackBar2Scroll
        AjustaStepXY()


        Form1.FxControl_al_mundo()


        ' The world is fixed at 31 columns by 33 rows, so XnYn = 1023; cells use indices 1 to
        ' 1023, and arrays are dimensioned with upper bound XnYn so index 0 is left spare.
        Xn = 31
        Yn = 33
        XnYn = Xn * Yn
        ReDim Historial(XnYn, 192, 6)
        ReDim HistorialEvaluacion(XnYn, 192)

        ReDim HistorialVectores(XnYn, 192)

        ' Gene slot layout with XnYn = 1023: 0 to 1023 one per cell, up to GenePoolBuffer = 1123
        ' spare, 1124 to GeneEdit = 1143 the 20 editable genes, GeneMorto = 1144 and
        ' MutanteProvisorio = 1145, which is also the array's upper bound.
        GenePoolBuffer = XnYn + 100
        GeneEdit = GenePoolBuffer + 20
        GeneMorto = GeneEdit + 1
        MutanteProvisorio = GeneEdit + 2

        ReDim Gene(MutanteProvisorio)
        ReDim Individuo(XnYn)

        ' Int16 is wide enough here because the largest index reached is 1145.
        For k As Int16 = 0 To XnYn
            Gene(k) = New Especie
            Individuo(k) = New Substancia
        Next k
        For k As Int16 = XnYn + 1 To GenePoolBuffer
            Gene(k) = New Especie
        Next k
        ' Slots 1124 to 1143 are still Nothing at this point; they are created after AsignarGenoma
        ' below.
        Gene(GeneMorto) = New Especie
        Gene(MutanteProvisorio) = New Especie
        ReDim Recuento(1000, 30, 1)


        With DataGridView9
            .ColumnCount = 5
            .RowCount = 5
            .ColumnHeadersVisible = False
            .RowHeadersVisible = False
            For j = 0 To 4
                .Columns(j).Width = 18
                .Rows(j).Height = 18
            Next j
            PintarVecindarioInterImit(432)
        End With
        VecindariosSettings(18, -1)
        Asignar25vecinos()

        AsignarGenoma()

        ' Runs after AsignarGenoma because each editable slot k is paired with gene k -
        ' GenePoolBuffer, so slot 1124 goes with gene 1 and slot 1143 with gene 20; the name and
        ' the count of 5 are set after the copy.
        For k As Int16 = GenePoolBuffer + 1 To GeneEdit
            Gene(k) = New Especie
            CopiarGene(k - GenePoolBuffer, k)
            Gene(k).Individuos = 5
            Gene(k).Nombre = "No name " & CStr(k - GenePoolBuffer)
        Next

        ' GeneEdit + 1 equals GeneMorto, so its label reads "GeneMorto 21" (1144 - 1123).
        Gene(GeneEdit + 1).Individuos = 0
        Gene(GeneEdit + 1).Nombre = "GeneMorto " & CStr(GeneEdit + 1 - GenePoolBuffer)


        ' The map is 31 × 24 + 3 = 747 pixels wide and 33 × 13 + 3 = 432 high.
        With DataGridView1
            .ColumnCount = Xn
            .RowCount = Yn
            .Width = Xn * 24 + 3
            .Height = Yn * 13 + 3
            For j = 0 To Xn - 1 : .Columns(j).Width = 24 : Next j
            For i = 0 To Yn - 1 : .Rows(i).Height = 13 : Next i
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .DefaultCellStyle.Font = MiPuntos
            .ClearSelection()
            For i = 0 To Yn - 1
                For j = 0 To Xn - 1
                    ' Each cell shows the 1-based Individuo index of its position, e.g. row 2,
                    ' column 3 gives 2 × 31 + 3 + 1 = 66; PintarMapa uses the same formula.
                    .Item(j, i).Value = (i * Xn) + j + 1
                Next j
            Next i
        End With
        PintarMapa()




        ' DataGridView2 has ten rows: rows 0, 2, 4, 6 and 8 are grey and 17 pixels high, and a
        ' one-pixel divider sits under rows 1, 3, 5 and 7.
        With DataGridView2
            .RowTemplate.Resizable = DataGridViewTriState.NotSet
            .ColumnCount = 5
            .Width = 173
            .RowCount = 10
            .Height = 198
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .DefaultCellStyle.Font = MiPuntos
            For j = 0 To 4
                .Columns(j).Width = 34
                If j < 4 Then .Columns(j).DividerWidth = 1
            Next j
            For i = 0 To 8 Step 2
                .Rows(i).Height = 17
                .Rows(i).DefaultCellStyle.BackColor = Color.LightGray
                If i < 8 Then .Rows(i + 1).DividerHeight = 1
            Next i
        End With
        Dim elementoGrid As DataGridView
        DataGridView3.RowTemplate.Resizable = DataGridViewTriState.NotSet
        DataGridView5.RowTemplate.Resizable = DataGridViewTriState.NotSet
        ' DataGridView3 to DataGridView6 are fetched by name from the form's own Controls
        ' collection, so they must be direct children of the form; each is 508 pixels wide plus
        ' room for a vertical scroll bar.
        For i = 3 To 6
            elementoGrid = Controls("DataGridView" & CStr(i))
            elementoGrid.Width = 508 + SystemInformation.VerticalScrollBarWidth
            ' DataGridView3 and DataGridView5 share one 17-column layout, with column 4 ("Turn")
            ' hidden.
            If elementoGrid.Name = "DataGridView3" Or elementoGrid.Name = "DataGridView5" Then
                With elementoGrid
                    .ColumnCount = 17
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns(0).Width = 30 : .Columns(0).HeaderCell.Value = "# jug." : .Columns(0).DividerWidth = 2
                    .Columns(1).Width = 30 : .Columns(1).HeaderCell.Value = ""
                    .Columns(2).Width = 30 : .Columns(2).HeaderCell.Value = "# rival" : .Columns(2).DividerWidth = 2
                    .Columns(3).Width = 35 : .Columns(3).HeaderCell.Value = " " : .Columns(3).DividerWidth = 2
                    .Columns(4).Width = 30 : .Columns(4).HeaderCell.Value = "Turn" : .Columns(4).DividerWidth = 2 : .Columns(4).Visible = False
                    .Columns(5).Width = 30 : .Columns(5).HeaderCell.Value = "u() Own"
                    .Columns(6).Width = 30 : .Columns(6).HeaderCell.Value = "Aim"
                    .Columns(7).Width = 30 : .Columns(7).HeaderCell.Value = "v() Other"
                    .Columns(8).Width = 30 : .Columns(8).HeaderCell.Value = "Aim" : .Columns(8).DividerWidth = 2
                    .Columns(9).Width = 35 : .Columns(9).HeaderCell.Value = "Mov"
                    .Columns(10).Width = 35 : .Columns(10).HeaderCell.Value = "Mov" : .Columns(10).DividerWidth = 2
                    .Columns(11).Width = 30 : .Columns(11).HeaderCell.Value = "u() Own"
                    .Columns(12).Width = 30 : .Columns(12).HeaderCell.Value = "Aim"
                    .Columns(13).Width = 30 : .Columns(13).HeaderCell.Value = "v() Other"
                    .Columns(14).Width = 30 : .Columns(14).HeaderCell.Value = "Aim" : .Columns(14).DividerWidth = 2
                    .Columns(15).Width = 35 : .Columns(15).HeaderCell.Value = "Value"
                    .Columns(16).Width = 35 : .Columns(16).HeaderCell.Value = "Value"
                    ' Only DataGridView3 gets red headers on the two Value columns.
                    If elementoGrid.Name = "DataGridView3" Then
                        .Columns(15).HeaderCell.Style.ForeColor = Color.Red
                        .Columns(16).HeaderCell.Style.ForeColor = Color.Red
                    End If
                End With
            ElseIf elementoGrid.Name = "DataGridView4" Or elementoGrid.Name = "DataGridView6" Then
                With elementoGrid
                    .ColumnCount = 6
                    .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns(0).Width = 30 : .Columns(0).HeaderCell.Value = ""
                    .Columns(1).Width = 60 : .Columns(1).HeaderCell.Value = "  Rival"
                    .Columns(2).Width = 35 : .Columns(2).HeaderCell.Value = "Game"
                    .Columns(3).Width = 155 : .Columns(3).HeaderCell.Value = "   Central Player"
                    .Columns(4).Width = 155 : .Columns(4).HeaderCell.Value = "    Rival"
                    .Columns(5).Width = 70 : .Columns(5).HeaderCell.Value = ""
                    ' DataGridView6 reuses the DataGridView4 layout with the headers of columns 3
                    ' and 4 swapped.
                    If elementoGrid.Name = "DataGridView6" Then
                        .Columns(3).HeaderCell.Value = "    Rival"
                        .Columns(4).HeaderCell.Value = "   Central Player"
                    End If
                End With
            End If
        Next i
        ' Both grids have 17 columns, so one index serves both; with Programmatic mode a header
        ' click does not sort by itself.
        For i = 0 To DataGridView3.Columns.Count - 1
            DataGridView3.Columns(i).SortMode = DataGridViewColumnSortMode.Programmatic
            DataGridView5.Columns(i).SortMode = DataGridViewColumnSortMode.Programmatic
        Next i

        ' Row 0 stays empty. Rows 1 to 21 list gene slots 1124 to 1144, so the last row is
        ' GeneMorto. The hidden column 1 shows castes 1 to 11 in their ColorCasta colours.
        With DataGridView7
            .ColumnCount = 3
            .RowCount = 22
            .ColumnHeadersVisible = False
            .RowHeadersVisible = False
            .Columns(0).Width = 25 : .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Rows(0).DividerHeight = 1
            .Columns(1).Width = 137 : .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : .Columns(1).Visible = False
            .Columns(2).Width = 137 'gene
            Dim Ngene As Int16
            For j = 1 To 21
                Ngene = GenePoolBuffer + j
                .Rows(j).Cells(0).Value = j
                .Rows(j).Cells(2).Value = Gene(Ngene).Nombre
                .Rows(j).Cells(2).Style.BackColor = Gene(Ngene).ColorinFondo
                .Rows(j).Cells(2).Style.ForeColor = Gene(Ngene).ColorinFuente
                If j < 12 Then
                    .Rows(j).Cells(1).Value = j
                    .Rows(j).Cells(1).Style.BackColor = ColorCasta(j)
                End If
            Next j
        End With

        ' Rows 1 to 6 label the steps of the racism calculation in column 0, leaving column 1 for
        ' values; the grid is disabled so it cannot be selected or edited.
        With DataGridView8
            .ColumnCount = 2
            .RowCount = 7
            .ColumnHeadersVisible = False
            .RowHeadersVisible = False
            .Columns(0).Width = 435 : .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(1).Width = 70 : .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            For i = 0 To 6
                .Rows(i).Height = 20
            Next i
            .Item(0, 1).Value = "Parecido entre Evaluador y Evaluado  [ -1 to 1]"
            .Item(0, 2).Value = "Racismo  [ -1 to 1]     -1 endófobo, 0 neutral, 1 xenófobo"
            .Item(0, 3).Value = "Bias = Parecido * Racismo  [ -1 to 1]     -1 reduce, 0 mantiene, 1 aumenta"
            .Item(0, 4).Value = "Average after racism = Evaluation + Evaluation * Bias  [0 to 1]"
            .Item(0, 5).Value = "Vector tras racismo = Final > vectores reducidos"
            .Item(0, 6).Value = "Vector final      >Trembling hand< [Rnd after searching]"
            .Item(1, 0).Style.Font = MiBold8
            .Item(1, 5).Style.Font = MiBold8
            .Item(1, 6).Style.Font = MiBold8
            .ClearSelection()
            .Enabled = False

        End With
        GeneSeleccionada = 1
        Pinta_GeneCastaSeleccionada(1)
        MarcarVecindario(1, False, 0)

        RotulosIteraciones("hsbIteraciones", hsbIteraciones.Value)

        lblMinimoVivir.Text = MinimoParaVivir
        ' The scroll bar holds tenths, so a MinimoParaVivir of 0.5 appears as 5.
        hsbMinimoVivir.Value = MinimoParaVivir * 10

        lblCadaX.Text = CadaXjugadas
        hsbCadaX.Value = CadaXjugadas

        lblMinimoReproducir.Text = MinimoParaReproducir
        hsbMinimoReproducir.Value = MinimoParaReproducir

        ' Turns off the check that throws when a control is touched from a thread other than the
        ' one that created it.
        CheckForIllegalCrossThreadCalls = False

    End Sub

    Private Sub PintarMapa_Tasks()

    End Sub

    ''' <summary>
    ''' Reads every map cell (column i, row j) from Individuo(j * Xn + i + 1), the same numbering as
    ''' the cell values set in Load.
    ''' </summary>
    Private Sub PintarMapa()

        Dim i, j, k As Int16
        ' Checked colours cells by species and leaves their text as it is; unchecked colours them
        ' by caste and writes the caste number into the cell.
        Select Case RadioButton12.Checked
            Case True
                For j = 0 To Yn - 1
                    For i = 0 To Xn - 1
                        Dim Genito As Int16
                        Genito = Individuo((j * Xn) + i + 1).EspeciePresente
                        With DataGridView1
                            .Item(i, j).Style.BackColor = Gene(Genito).ColorinFondo
                            .Item(i, j).Style.ForeColor = Gene(Genito).ColorinFuente
                        End With
                    Next i
                Next j
            Case False
                For j = 0 To Yn - 1
                    For i = 0 To Xn - 1
                        k = (j * Xn) + i + 1
                        With DataGridView1
                            .Item(i, j).Style.BackColor = ColorCasta(Individuo(k).CastaPresente)
                            .Item(i, j).Value = Individuo(k).CastaPresente
                        End With
                    Next i
                Next j
        End Select
        ' Mono does not repaint a grid whose cells change only their style.
        DataGridView1.Invalidate()
    End Sub

    ''' <summary>
    ''' A right click rebuilds the world with AsignarGenomaEditados; any other button uses
    ''' AsignarGenoma.
    ''' </summary>
    Private Sub cmdNuevoMundo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdNuevoMundo.MouseDown
        AvisoFxImposible = True

        ' MultiPor is reset to 1 each time, and becomes 100 only while chkMultiPor is checked.
        MultiPor = 1
        If chkMultiPor.Checked Then
            MultiPor = 100
        End If

        ' Randomize reseeds Rnd from the system timer; unchecked, the random sequence simply
        ' continues from where it was.
        If chkRandomize.Checked Then Randomize()
        If e.Button = Windows.Forms.MouseButtons.Right Then
            AsignarGenomaEditados()
            PintarMapa()
        Else
            AsignarGenoma()
            PintarMapa()
        End If

        ' ReDim without Preserve sets every quota and count back to zero, together with the
        ' generation counter.
        ReDim Cuota(1000, 11, 2)
        Generacion = 0
        ReDim Recuento(1000, 30, 1)
    End Sub

    Private Sub cmdNuevoMundo_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNuevoMundo.MouseEnter
        ToolTip1.SetToolTip(cmdNuevoMundo, "Classes distributions:" & Environment.NewLine & "No key > All #2" & Environment.NewLine &
                          "Ctrl > All classes" & Environment.NewLine & "Shift > Keep current distribution")
    End Sub


    Private Sub cmdJugar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdJugar.MouseDown
        Dim i As Byte
        If chkRacismo.Checked Then
            chkRacismo.Text = "Racismo ON"
        Else
            chkRacismo.Text = "Racismo OFF"
        End If
        If chkTrembling.Checked Then
            chkTrembling.Text = "Trembling Hand ON"
        Else
            chkTrembling.Text = "Trembling Hand OFF"
        End If
        If chkAzarMirando.Checked Then
            chkAzarMirando.Text = "Azar condicionado ON"
        Else
            chkAzarMirando.Text = "Azar condicionado OFF"
        End If

        CoefRepDyn = txtReplicExp.Text
        MultiPor = 1
        If chkMultiPor.Checked Then
            MultiPor = 100
        End If
        ' A checked box is True (-1), so "True And 1" gives 1 and False gives 0; And binds tighter
        ' than Or. Boxes 0 and 2 checked give 1 Or 4 = 5.
        CastasCopiables = chkCopiarCasta0.Checked And 1 Or chkCopiarCasta1.Checked And 2 Or chkCopiarCasta2.Checked And 4
        ' Red, green and blue map to bits 4, 2 and 1; with red and blue checked RacismoRGB is 5.
        RacismoRGB = chkRacismoR.Checked And 4 Or chkRacismoG.Checked And 2 Or chkRacismoB.Checked And 1
        ColoresConsiderados = 0
        ' Counts the set bits of RacismoRGB: for 5, bits 1 and 4 match, so ColoresConsiderados
        ' becomes 2.
        For i = 0 To 2
            If (RacismoRGB And 2 ^ i) Then ColoresConsiderados += 1
        Next i

        ' A right click plays one step directly instead of starting the timer.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            RemoveHandler DataGridView2.CellMouseEnter, AddressOf DataGridView2_CellMouseEnter
            InfoCompleta = chkInfoCompleta.Checked
            JugarAutomaticamente()
            ' While the timer runs the handler stays detached; the pause attaches it again.
            If Not tmrCheca.Enabled Then AddHandler DataGridView2.CellMouseEnter, AddressOf DataGridView2_CellMouseEnter
        Else
            ' A left click toggles the timer. The button then shows ">" while paused and "||"
            ' while running, and the DataGridView2 hover handler is attached only while paused.
            If tmrCheca.Enabled Then
                cmdJugar.Text = ">"
                tmrCheca.Enabled = False
                AddHandler DataGridView2.CellMouseEnter, AddressOf DataGridView2_CellMouseEnter
            Else
                cmdJugar.Text = "||"
                tmrCheca.Enabled = True
                RemoveHandler DataGridView2.CellMouseEnter, AddressOf DataGridView2_CellMouseEnter
                InfoCompleta = chkInfoCompleta.Checked

            End If
        End If
    End Sub


    ''' <summary>
    ''' Each tick plays one step, so the timer interval sets the pace of automatic play.
    ''' </summary>
    Private Sub tmrCheca_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrCheca.Tick
        JugarAutomaticamente()
    End Sub

End Class
