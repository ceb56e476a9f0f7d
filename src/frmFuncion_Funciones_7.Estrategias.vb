' Handles this form's events for browsing and editing a gene pool. The grid DataGridView5 shows
' twenty genes, Gene(GenePoolBuffer + 1) to Gene(GenePoolBuffer + 20), and each row is mirrored
' into Mundo_2.DataGridView7. Gene(0) is the working copy that sits between the on-screen controls
' and the pool. Loading a gene copies a pool slot into Gene(0) and then into the controls, and
' storing one goes the other way. The dgvMargenes rows are tied to two scroll bars through
' Margen(row + 1), where each value is multiplied by its Escala to give whole scroll positions.
Partial Public Class frmFuncion_Funciones_7
    Inherits System.Windows.Forms.Form

    Private Sub hsbJugador0_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsbJugador0.Scroll
        ' Only a scroll event whose new and old values match, as at the end of a scroll, goes on
        ' to load the individual's genome. Mono gives every event OldValue -1, so EndScroll passes.
        If e.NewValue <> e.OldValue And e.Type <> ScrollEventType.EndScroll Then Exit Sub
        ' The scroll value is used both as the individual's index and to look up its
        ' EspeciePasada.
        CargarGenoma(e.NewValue, Individuo(e.NewValue).EspeciePasada)

        ' Counts how many scroll events got through the filter above and shows the count in the
        ' debug label.
        Testito = Testito + 1 : lblDebug1.Text = Testito
    End Sub


    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Guardar20()
    End Sub


    Private Sub cmdLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoad.Click
        Dim NoGene As Short
        Cargar20()

        ' COPIO LOS GENEs que SE HAN CARGADO de la FilaX[3]
        For J = 1 To 20
            ' Grid row J - 1 shows pool slot GenePoolBuffer + J. For example, with GenePoolBuffer
            ' = 40 and J = 1, row 0 shows Gene(41).
            NoGene = GenePoolBuffer + J
            DataGridView5.Rows(J - 1).Cells(3).Value = Gene(NoGene).Nombre
            DataGridView5.Rows(J - 1).Cells(3).Style.Font = MiBold
            DataGridView5.Rows(J - 1).Cells(3).Style.BackColor = Gene(NoGene).ColorinFondo
            DataGridView5.Rows(J - 1).Cells(3).Style.ForeColor = Gene(NoGene).ColorinFuente

            DataGridView5.Rows(J - 1).Cells(4).Value = Gene(NoGene).Individuos
            ' Columns 4 and 5 both start from the same Individuos value.
            DataGridView5.Rows(J - 1).Cells(5).Value = Gene(NoGene).Individuos

            ' Must run after cell 3 is filled, because it copies that cell's text and colours into
            ' the world list.
            AjustarListaMundo(J)
        Next J

        ' Puts the first loaded gene into the working slot 0 and shows it in the controls.
        CopiarGene(GenePoolBuffer + 1, 0) : Gene0_a_Controles()
        ' Runs the same processing as an edit would for columns 4 and 5, over rows 0 to 19, with
        ' GenePoolBuffer + 1 as the first gene.
        ParticipacionesCellEndEdit(DataGridView5, Gene, 4, 1, 0, 19, GenePoolBuffer + 1)
        ParticipacionesCellEndEdit(DataGridView5, Gene, 5, 1, 0, 19, GenePoolBuffer + 1)

    End Sub


    Private Sub cmdWrite0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWrite0.Click
    End Sub


    Private Sub cmdRead0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRead0.Click
        Dim NoGene As Integer
        ' Does the same refresh as cmdLoad_Click, but the data is read through Cargar20_Old.
        Cargar20_Old()

        ' COPIO LOS GENEs que SE HAN CARGADO de la FilaX[3]
        For J As Byte = 1 To 20
            NoGene = GenePoolBuffer + J
            DataGridView5.Rows(J - 1).Cells(3).Value = Gene(NoGene).Nombre
            DataGridView5.Rows(J - 1).Cells(3).Style.Font = MiBold
            DataGridView5.Rows(J - 1).Cells(3).Style.BackColor = Gene(NoGene).ColorinFondo
            DataGridView5.Rows(J - 1).Cells(3).Style.ForeColor = Gene(NoGene).ColorinFuente

            DataGridView5.Rows(J - 1).Cells(4).Value = Gene(NoGene).Individuos
            DataGridView5.Rows(J - 1).Cells(5).Value = Gene(NoGene).Individuos

            AjustarListaMundo(J)
        Next J

        CopiarGene(GenePoolBuffer + 1, 0) : Gene0_a_Controles()
        ParticipacionesCellEndEdit(DataGridView5, Gene, 4, 1, 0, 19, GenePoolBuffer + 1)
        ParticipacionesCellEndEdit(DataGridView5, Gene, 5, 1, 0, 19, GenePoolBuffer + 1)

    End Sub


    Private Sub DataGridView5_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView5.CellClick
        ' A header click has RowIndex -1, which gives 0 here. This makes NoFila a 1-based gene
        ' offset into the pool.
        Dim NoFila As Byte = e.RowIndex + 1
        Dim NoColumna As Byte = e.ColumnIndex

        If NoFila = 0 Then Exit Sub

        ' A click in column 4 only copies that cell's value into chkParticipa, and nothing else
        ' runs.
        If NoColumna = 4 Then chkParticipa.Checked = DataGridView5.Item(NoColumna, NoFila - 1).Value : Exit Sub
        ' A click in column 0 loads that row's pool gene.
        If NoColumna = 0 Then CargarGenoma(GenePoolBuffer + NoFila, GenePoolBuffer + NoFila)

        ' A click in column 1 builds Gene(0) from the row's name and the current controls, then
        ' stores it in the row's pool slot and repaints the row with the colours from
        ' lblColorines.
        If NoColumna = 1 Then
            Gene(0).Nombre = DataGridView5.Item(3, NoFila - 1).Value
            Controles_a_Gene0(15)
            CopiarGene(0, GenePoolBuffer + NoFila)
            DataGridView5.Rows(NoFila - 1).Cells(3).Style.BackColor = lblColorines.BackColor
            DataGridView5.Rows(NoFila - 1).Cells(3).Style.ForeColor = lblColorines.ForeColor
            AjustarListaMundo(NoFila)
        End If

        ' The selection is cleared for columns below 4, so only a click in column 4 or later stays
        ' highlighted.
        If NoColumna < 4 Then DataGridView5.ClearSelection()
    End Sub


    Private Sub DataGridView6_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView6.CellClick
        Dim NoFila As Integer = e.RowIndex
        Dim NoColumna As Integer = e.ColumnIndex

        If NoFila = -1 Then Exit Sub

        ' Column 0 holds the player number, and that number is used as the index into Individuo.
        Dim NoJugador As Integer = DataGridView6(0, NoFila).Value
        ' The radio button is chosen from the clicked column before the genome is loaded.
        If NoColumna = 3 Then RadioButton1.Checked = True
        If NoColumna = 4 Then RadioButton2.Checked = True
        If NoColumna = 5 Then RadioButton3.Checked = True

        txtJugador.Text = NoJugador
        CargarGenoma(NoJugador, Individuo(NoJugador).EspeciePasada)

    End Sub


    ''' <summary>
    ''' Row N of DataGridView7 matches row N - 1 of DataGridView5. For example, N = 1 copies row 0.
    ''' </summary>
    Private Sub AjustarListaMundo(ByVal N As Byte)
        Mundo_2.DataGridView7.Item(2, N).Style.BackColor = DataGridView5.Item(3, N - 1).Style.BackColor
        Mundo_2.DataGridView7.Item(2, N).Style.ForeColor = DataGridView5.Item(3, N - 1).Style.ForeColor
        Mundo_2.DataGridView7.Item(2, N).Value = DataGridView5.Item(3, N - 1).Value

        Mundo_2.Pinta_GeneCastaSeleccionada(N)

    End Sub


    Private Sub dgvMargenes_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMargenes.CellClick
        Dim NoFila As Integer = e.RowIndex
        Dim NoColumna As Integer = e.ColumnIndex

        If NoFila = -1 Then Exit Sub

        ' Detaching the handlers stops the range and value changes below from writing back into
        ' the grid.
        RemoveHandler HScrollBar1.ValueChanged, AddressOf HScrollBar1_ValueChanged
        RemoveHandler HScrollBar2.ValueChanged, AddressOf HScrollBar2_ValueChanged

        HScrollBar1.Minimum = Margen(NoFila + 1).Minimo
        ' The highest value a user can reach on a scroll bar is Maximum - LargeChange + 1, so this
        ' setting makes that limit equal Maximo. For example, with Maximo = 100 and LargeChange =
        ' 10, Maximum becomes 109 and the top reachable value is 100.
        HScrollBar1.Maximum = Margen(NoFila + 1).Maximo + HScrollBar1.LargeChange - 1

        HScrollBar2.Minimum = Margen(NoFila + 1).Minimo
        HScrollBar2.Maximum = Margen(NoFila + 1).Maximo + HScrollBar2.LargeChange - 1

        ' The grid holds real units and the bar holds scaled whole numbers. For example, 0.25 with
        ' Escala 100 gives 25.
        HScrollBar1.Value = dgvMargenes.Item(0, NoFila).Value * Margen(NoFila + 1).Escala
        HScrollBar2.Value = dgvMargenes.Item(1, NoFila).Value * Margen(NoFila + 1).Escala


        AddHandler HScrollBar1.ValueChanged, AddressOf HScrollBar1_ValueChanged
        AddHandler HScrollBar2.ValueChanged, AddressOf HScrollBar2_ValueChanged
    End Sub

    Private Sub HScrollBar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HScrollBar1.ValueChanged
        ' The row comes from the current cell, so it relies on the margin row that was clicked
        ' still being current.
        Dim It As Integer = dgvMargenes.CurrentCell.RowIndex
        ' Reverses the scaling used in dgvMargenes_CellClick. For example, 25 / 100 = 0.25.
        dgvMargenes.Item(0, It).Value = CDbl(HScrollBar1.Value / Margen(It + 1).Escala)
    End Sub

    Private Sub HScrollBar2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HScrollBar2.ValueChanged
        Dim It As Integer = dgvMargenes.CurrentCell.RowIndex
        dgvMargenes.Item(1, It).Value = CDbl(HScrollBar2.Value / Margen(It + 1).Escala)
    End Sub

    Private Sub cmdAsignar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAsignar.Click
        'Irónicamente ajustar en esta ventana no es obligatorio pues no recalcula el min y max individuos.
        'Aunque lo hace respecto de las herencias . . . supongo que pensaba tenerme que cargar esta ventana
        'pero la histórica ahora ya lo hace todo.
        With dgvMargenes
            ' There are 18 margin rows, and rows 0 to 17 map to Margen(1) to Margen(18).
            For I As Integer = 0 To 17
                ' Stops at the first row where Min is greater than Max, so no margins are stored
                ' unless every row passes.
                If .Rows(I).Cells(0).Value > .Rows(I).Cells(1).Value Then MessageBox.Show("Min is greater than Max in " & .Rows(I).HeaderCell.Value & ".") : Exit Sub
            Next
        End With
        MessageBox.Show("Tutto bene")
        For I As Integer = 0 To 17
            ' The bounds are stored in the same scaled units that the scroll bars use.
            Margen(I + 1).InferiorActual = dgvMargenes.Rows(I).Cells(0).Value * Margen(I + 1).Escala
            Margen(I + 1).SuperiorActual = dgvMargenes.Rows(I).Cells(1).Value * Margen(I + 1).Escala
        Next I
    End Sub

    Private Sub DataGridView6_CellMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView6.CellMouseEnter
        Dim NoColumna As Short = e.ColumnIndex
        Dim NoFila As Short = e.RowIndex
        Dim TextoUnicelda As String

        ' Only column 1 gets a tooltip, and it shows NombreGen of the cell's value.
        If NoColumna <> 1 Then Exit Sub
        If NoFila = -1 Then Exit Sub
        TextoUnicelda = DataGridView6.Item(NoColumna, NoFila).Value
        DataGridView6.Item(NoColumna, NoFila).ToolTipText = NombreGen(DataGridView6.Item(NoColumna, NoFila).Value)

    End Sub
End Class
