Partial Public Class frmFuncion_Funciones_7
    Inherits System.Windows.Forms.Form

  '==========================================================================================
  Public Sub CargarGenoma(ByVal Jugador As Short, ByVal Especie As Short)
    Dim e As DataGridViewCellEventArgs


    ' Players above XnYn have no stored individual, so the Especie argument is used unchanged and
    ' the first option is reset to checked.
    If Jugador > XnYn Then
      RadioButton1.Checked = True
    Else
      ' The checked option picks which stored species to load. If none is checked, Especie keeps
      ' the value that was passed in.
      If RadioButton1.Checked = True Then
        Especie = GenoType.Individuo(Jugador).EspeciePasada

      ElseIf RadioButton2.Checked = True Then
        Especie = GenoType.Individuo(Jugador).EspecieAntesDeMutar

      ElseIf RadioButton3.Checked = True Then
        Especie = GenoType.Individuo(Jugador).EspeciePresente
      End If

    End If

    ' mover datos de GenoType.xxx() a las matrices del Programa (Sin borrar los ElseOf).
    CopiarGene(Especie, 0)

    lblJugador.Text = "Jugador:"
    txtJugador.Text = Jugador
    lblEspecie.Text = "Especie: " & Especie

    ' The header labels take their colours from Gene(Especie), while the grids and sliders below
    ' read Gene(0).
    lblJugador.BackColor = Gene(Especie).ColorinFondo
    lblEspecie.BackColor = Gene(Especie).ColorinFondo
    txtJugador.BackColor = Gene(Especie).ColorinFondo

    lblJugador.ForeColor = Gene(Especie).ColorinFuente
    lblEspecie.ForeColor = Gene(Especie).ColorinFuente
    txtJugador.ForeColor = Gene(Especie).ColorinFuente


    '------------------------GENE------------------------
    ' mover datos del Programa a los Controles
    Gene0_a_Controles()

    ' FUNCION ACTUAL
    e = New DataGridViewCellEventArgs(0, 1)
    ' Selecting the cell does not raise CellClick, so the handler is called directly. The event
    ' args point at column 0, row 1, the only cell that is selected.
    DataGridView1.ClearSelection()
    DataGridView1.Rows(1).Cells(0).Selected = True

    DataGridView_CellClick(DataGridView1, e)
  End Sub

  '==========================================================================================
  Public Sub Gene0_a_Controles()
    Dim dg As DataGridView
    Dim v As Integer
    Dim j As Byte                     ' indice de FX
    Dim co As New ControlesFx


    ' Borra Medallones Pcb
    LimpiarPcb(3)

    ' Mueve datos de Programa al conjunto DataGridView
    For i As Byte = 1 To 2
      ' Both grids must be direct children of TabPage1 and named DataGridView1 and DataGridView2.
      ' Otherwise dg is Nothing and the next line throws.
      dg = DirectCast(TabPage1.Controls("DataGridView" & i), DataGridView)
      For j = 0 To dg.ColumnCount - 1
        With dg
          If i = 1 Then
            ' Propia Fx
            v = Gene(0).PropiaFx(j)
            .Rows(1).Cells(j).Value = v
            ' Row 0 shows the sign, row 1 the raw value and row 2 the grade. Values above 231 are
            ' marked "-", and 231 or below "+".
            If v > MaxFx Then
              .Rows(0).Cells(j).Value = "-"
            Else
              .Rows(0).Cells(j).Value = "+"
            End If
            ' The grade is shown in tenths, so a stored 25 displays as 2.5. When Max = 1 the grade
            ' is drawn in white.
            .Rows(2).Cells(j).Value = Gene(0).PropiaGrado(j) / 10
            If Gene(0).PropiaMax(j) = 1 Then
              .Rows(2).Cells(j).Style.ForeColor = System.Drawing.Color.White
            Else
              .Rows(2).Cells(j).Style.ForeColor = System.Drawing.Color.Black
            End If
          Else
            ' Ajena Fx
            v = Gene(0).AjenaFx(j)
            .Rows(1).Cells(j).Value = v
            If v > MaxFx Then
              .Rows(0).Cells(j).Value = "-"
            Else
              .Rows(0).Cells(j).Value = "+"
            End If
            .Rows(2).Cells(j).Value = Gene(0).AjenaGrado(j) / 10
            If Gene(0).AjenaMax(j) = 1 Then
              .Rows(2).Cells(j).Style.ForeColor = System.Drawing.Color.White
            Else
              .Rows(2).Cells(j).Style.ForeColor = System.Drawing.Color.Black
            End If
          End If
        End With

        ' v still holds the value just written to row 1, so the segment matches the grid.
        DibujaSegmento(j, v, Me.g(i))

      Next
    Next i


    ' tipo busqueda 1 y2
    txtTipoBusqueda0.Text = Gene(0).TipoBusqueda(0)
    ' Each gene value must lie within the bar's Minimum..Maximum, or setting Value throws
    ' ArgumentOutOfRangeException.
    hsbTipoBusqueda0.Value = Gene(0).TipoBusqueda(0)

    txtTipoBusqueda1.Text = Gene(0).TipoBusqueda(1)
    hsbTipoBusqueda1.Value = Gene(0).TipoBusqueda(1)

    MarcaTipoBusquedaValidos()


    ' profundidad
    txtTipoBusqueda2.Text = Gene(0).Profundidad
    hsbTipoBusqueda2.Value = Gene(0).Profundidad

    If Gene(0).Direccion = 1 Then
      lblDirection.Text = "+"
    Else
      lblDirection.Text = "-"
    End If
    ' Only 1 shows "+", and any other value shows "-". Values above 1 halt at Stop.
    If Gene(0).Direccion > 1 Then Stop

    ' Dirección de evaluación
    If Gene(0).EvaluaRivalDeEvaluado = 1 Then
      chkEvaluaRivalDeEvaluado.Checked = True
    Else
      chkEvaluaRivalDeEvaluado.Checked = False
    End If

    ' Movimientos iniciarles
    hsbTrigger0.Value = Gene(0).Trigger(0) * 100
    txtTrigger0.Text = Gene(0).Trigger(0)
    ' Triggers are scaled by 100 to fit an integer bar, so 0.35 becomes 35.
    hsbTrigger1.Value = Gene(0).Trigger(1) * 100
    txtTrigger1.Text = Gene(0).Trigger(1)

    ' Racismo
    hsbRacismo0.Value = (Gene(0).Racismo * 10) + 10
    ' Racismo is offset by 10 after scaling, so -1 maps to 0, 0 to 10 and 1 to 20.
    txtRacismo0.Text = Gene(0).Racismo

    hsbTrembling0.Value = Gene(0).Trembling(0) * 10
    txtTrembling0.Text = Gene(0).Trembling(0)
    ' Trembling(0) has no offset, but Trembling(1) does, so 0.5 becomes 15.
    hsbTrembling1.Value = (Gene(0).Trembling(1) * 10) + 10
    txtTrembling1.Text = Gene(0).Trembling(1)

    ' gen selection
    '-------------------------------------------------------------------------------
    ' tipo de autorreplicación
    cmdMale.Text = "Male"
    ' The text defaults to "Male" and is replaced only when Male is False.
    If Gene(0).Male = False Then cmdMale.Text = "Female"

    ' Medallón
    hsbColor0.Value = Gene(0).ColorinFondo.R
    ' The six colour bars need a range covering 0 to 255, one colour component each.
    hsbColor1.Value = Gene(0).ColorinFondo.G
    hsbColor2.Value = Gene(0).ColorinFondo.B
    hsbColor3.Value = Gene(0).ColorinFuente.R
    hsbColor4.Value = Gene(0).ColorinFuente.G
    hsbColor5.Value = Gene(0).ColorinFuente.B
    ' The label reads like "10 - 20 - 30 / 255 - 255 - 255", with background RGB first and then
    ' font RGB.
    lblColorines.Text = Gene(0).ColorinFondo.R & " - " & Gene(0).ColorinFondo.G & " - " & Gene(0).ColorinFondo.B & " / " & Gene(0).ColorinFuente.R & " - " & Gene(0).ColorinFuente.G & " - " & Gene(0).ColorinFuente.B
    lblColorines.BackColor = Gene(0).ColorinFondo
    lblColorines.ForeColor = Gene(0).ColorinFuente

    ' Cuenta como activo los que son diferentes al actual.
    '   Imprime el resultado e la cascdilla del botón del Segmento 1.
    CuentaDiferentes()

  End Sub

  '==========================================================================================

End Class

Partial Public Class frmFuncion_Funciones_7

  ' Builds what the editor's code reads: the pictures of the two function grids, the grids
  ' themselves, the pool of the 20 edit strategies, the margins, the mutants of the last
  ' generation, and the handlers the controls have no Handles clause for.
  Private Sub frmFuncion_Funciones_7_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    Dim pcb As PictureBox, dg As DataGridView
    For j As Byte = 1 To 2
      pcb = TabPage1.Controls("pcbFunciones" & CStr(j))
      bit(j) = New Bitmap(pcb.Width, pcb.Height)
      g(j) = Graphics.FromImage(bit(j))

      ' Row 0 the sign, row 1 the Fx and row 2 the degree; columns 0 to 10 the levels, 11 and 12
      ' "no data" and 13 the evaluation.
      dg = TabPage1.Controls("DataGridView" & CStr(j))
      dg.ColumnCount = 14
      dg.RowCount = 3
      For c As Byte = 0 To 13
        dg.Columns(c).Width = EscalaX
      Next
      AddHandler dg.CellClick, AddressOf DataGridView_CellClick
      AddHandler dg.CellDoubleClick, AddressOf DataGridView_CellDoubleClick
    Next

    ' Column 0 loads the slot into the editor, 1 stores the editor's genome in it, 3 is the name,
    ' 4 the participation and 5 the mutation share.
    Dim Anchos() As Integer = {20, 20, 25, 154, 50, 50}
    Dim Cabeceras() As String = {"", "", "#", "Name", "%", "Muta"}
    DataGridView5.ColumnCount = 6
    DataGridView5.RowCount = 20
    For c As Byte = 0 To 5
      DataGridView5.Columns(c).Width = Anchos(c)
      DataGridView5.Columns(c).HeaderText = Cabeceras(c)
      DataGridView5.Columns(c).SortMode = DataGridViewColumnSortMode.NotSortable
    Next
    For J As Short = 1 To 20
      DataGridView5.Item(0, J - 1).Value = "<"
      DataGridView5.Item(1, J - 1).Value = ">"
      DataGridView5.Item(2, J - 1).Value = J
      DataGridView5.Item(3, J - 1).Value = Gene(GenePoolBuffer + J).Nombre
      DataGridView5.Item(3, J - 1).Style.BackColor = Gene(GenePoolBuffer + J).ColorinFondo
      DataGridView5.Item(3, J - 1).Style.ForeColor = Gene(GenePoolBuffer + J).ColorinFuente
      DataGridView5.Item(4, J - 1).Value = Gene(GenePoolBuffer + J).Individuos
      DataGridView5.Item(5, J - 1).Value = Gene(GenePoolBuffer + J).Individuos
    Next
    ParticipacionesCellEndEdit(DataGridView5, Gene, 4, 0, 0, 19, GenePoolBuffer + 1)
    ParticipacionesCellEndEdit(DataGridView5, Gene, 5, 0, 0, 19, GenePoolBuffer + 1)

    ' Row r holds Margen(r + 1) in the units of the grid.
    dgvMargenes.ColumnCount = 2
    dgvMargenes.RowCount = 18
    dgvMargenes.Columns(0).HeaderText = "Min"
    dgvMargenes.Columns(1).HeaderText = "Max"
    dgvMargenes.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
    dgvMargenes.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
    For r As Integer = 0 To 17
      dgvMargenes.Rows(r).HeaderCell.Value = CStr(r + 1)
      dgvMargenes.Item(0, r).Value = Margen(r + 1).InferiorActual / Margen(r + 1).Escala
      dgvMargenes.Item(1, r).Value = Margen(r + 1).SuperiorActual / Margen(r + 1).Escala
    Next

    ' One row a mutant: the player, the mutation code, its class, then its past, inherited and
    ' present species, which the radio buttons 1 to 3 show.
    Cabeceras = New String() {"Player", "Gene", "Class", "Past", "Inherited", "Mutated"}
    DataGridView6.ColumnCount = 6
    For c As Byte = 0 To 5
      DataGridView6.Columns(c).HeaderText = Cabeceras(c)
      DataGridView6.Columns(c).Width = 53
      DataGridView6.Columns(c).SortMode = DataGridViewColumnSortMode.NotSortable
    Next
    For con As Integer = 1 To 100
      Dim Jugador As Short = Mutantes(con, 0)
      If Jugador = 0 Then Exit For
      With Individuo(Jugador)
        DataGridView6.Rows.Add(Jugador, Mutantes(con, 1), .CastaPresente, .EspeciePasada, .EspecieAntesDeMutar, .EspeciePresente)
      End With
    Next

    RebuscarControles(TabPage1)
    For i As Byte = 0 To 2
      AddHandler CType(TabPage1.Controls("hsbTipoBusqueda" & CStr(i)), HScrollBar).Scroll, AddressOf TipoBusqueda
      AddHandler CType(GroupBox1.Controls("RadioButton" & CStr(i + 1)), RadioButton).Click, AddressOf RadioButtonClick
    Next
    For i As Byte = 0 To 5
      AddHandler CType(TabPage1.Controls("hsbColor" & CStr(i)), HScrollBar).Scroll, AddressOf Colorines
    Next
    AddHandler TabPage1.Click, AddressOf TabPage1_Click
    AddHandler txtJugador.Validated, AddressOf txtJugador_Validated
  End Sub

End Class
