' Edits the Gene(0) record through a form: two grids hold one entry per column, with a sign in row
' 0, an Fx code in row 1 and a degree in row 2, and the degree's text colour acts as a flag. Grid
' edits come from cell clicks, random fills or a linear blend between two Ego/Alter endpoints.
' After each rewrite the picture boxes are redrawn by clearing them with LimpiarPcb and then
' calling DibujaSegmento once per column. Controles_a_Gene0 copies the grids and the other
' controls into Gene(0) one block at a time, chosen by a bit mask. The other handlers toggle
' labels, mark which search types are valid, preview colours, and pass the player number and the
' participation grid to shared routines.
Partial Public Class frmFuncion_Funciones_7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' BloqueCambios is a bit mask, and each bit copies one block of controls into Gene(0): 1
    ''' copies the grids, 2 the search settings, 4 the trigger and related fields, and 8 the
    ''' colours. For example, 5 copies the grids and the trigger block and leaves the search
    ''' settings and colours untouched. Each test relies on a nonzero And result counting as True.
    ''' </summary>
    Sub Controles_a_Gene0(ByVal BloqueCambios As Byte)
        Dim j As Byte
        Dim Coluna As DataGridView
        Dim iColuna As Byte
        Dim FinColuna As Byte
        Dim Col As DataGridView

        If BloqueCambios And 1 Then
            ' Grid 1 fills the Propia arrays and grid 2 fills the Ajena arrays, both indexed by
            ' column number.
            For j = 1 To 2
                Coluna = TabPage1.Controls("DataGridView" & CStr(j))
                For iColuna = 0 To Coluna.ColumnCount - 1
                    Col = Coluna
                    If j = 1 Then
                        Gene(0).PropiaFx(iColuna) = Coluna.Item(iColuna, 1).Value
                        ' The degree cell is stored times 10, so a cell showing 0.7 stores 7.
                        Gene(0).PropiaGrado(iColuna) = Coluna.Item(iColuna, 2).Value * 10

                        ' Only black text means 0, and any other colour means 1. The toggles
                        ' elsewhere use white for that other colour.
                        If Coluna.Item(iColuna, 2).Style.ForeColor = Color.Black Then
                            Gene(0).PropiaMax(iColuna) = 0
                        Else
                            Gene(0).PropiaMax(iColuna) = 1
                        End If
                    Else
                        Gene(0).AjenaFx(iColuna) = Coluna.Item(iColuna, 1).Value
                        Gene(0).AjenaGrado(iColuna) = Coluna.Item(iColuna, 2).Value * 10

                        If Coluna.Item(iColuna, 2).Style.ForeColor = Color.Black Then
                            Gene(0).AjenaMax(iColuna) = 0
                        Else
                            Gene(0).AjenaMax(iColuna) = 1
                        End If
                    End If
                    Col = Nothing
                Next iColuna
            Next j
        End If

        If BloqueCambios And 2 Then
            Gene(0).TipoBusqueda(0) = txtTipoBusqueda0.Text
            Gene(0).TipoBusqueda(1) = txtTipoBusqueda1.Text
            Gene(0).Profundidad = txtTipoBusqueda2.Text
            ' "+" stores 1, and any other label text stores -1.
            If lblDirection.Text = "+" Then
                Gene(0).Direccion = 1
            Else
                Gene(0).Direccion = -1
            End If
            If chkEvaluaRivalDeEvaluado.Checked Then
                Gene(0).EvaluaRivalDeEvaluado = 1
            Else
                Gene(0).EvaluaRivalDeEvaluado = 0
            End If
        End If

        If BloqueCambios And 4 Then
            Gene(0).Trigger(0) = txtTrigger0.Text
            Gene(0).Trigger(1) = txtTrigger1.Text
            Gene(0).Racismo = txtRacismo0.Text
            ' Male defaults to True and becomes False only when the cmdMale_Click toggle has left
            ' the button reading "Female".
            Gene(0).Male = True
            If cmdMale.Text = "Female" Then Gene(0).Male = False
            Gene(0).Trembling(0) = txtTrembling0.Text
            Gene(0).Trembling(1) = txtTrembling1.Text
        End If

        If BloqueCambios And 8 Then
            ' The scroll bar values are used as R, G and B. Color.FromArgb accepts only 0 to 255
            ' for each component.
            Gene(0).ColorinFondo = Color.FromArgb(hsbColor0.Value, hsbColor1.Value, hsbColor2.Value)
            Gene(0).ColorinFuente = Color.FromArgb(hsbColor3.Value, hsbColor4.Value, hsbColor5.Value)
        End If
    End Sub


    ''' <summary>
    ''' Rewrites the selected columns of both grids and then redraws both picture boxes. Without
    ''' chkProporcional, each selected column takes txtFx1, lblSigno1 and txtGrado1. With it, the
    ''' first two selected Fx cells, scanning left to right, bound a range whose columns are filled
    ''' by blending Ego and Alter. The method does nothing while either Fx textbox shows red text.
    ''' </summary>
    Sub SeleccionaCalculaSegmentos()
        Dim ValAjustado As Integer
        Dim Ego, Alter As Single
        Dim Xn, Yn As Integer
        Dim Fx As Integer
        Dim Offset1, Offset2 As Integer
        Dim zz As Integer
        Dim pp As Single
        Dim iValAjustado As Integer
        Dim OffSet As Integer
        Dim Coluna As DataGridView
        Dim iuna As Integer
        Dim FinColuna As Integer
        Dim ColorTrampa As Color


        If txtFx1.ForeColor = Color.Red Or txtFx2.ForeColor = Color.Red Then Exit Sub

        Offset1 = 0
        ' A "-" sign adds 256 - 25 = 231 to the blended Fx. This matches the ±231 shift made when
        ' the sign cell is clicked in DataGridView_CellClick.
        If lblSigno1.Text = "-" Then Offset1 = 256 - 25          '(Offset = 25 para Funciones lineales)
        Offset2 = 0
        If lblSigno2.Text = "-" Then Offset2 = 256 - 25

        Call LimpiarPcb(3)

        For i = 1 To 2
            Coluna = TabPage1.Controls("DataGridView" & CStr(i))
            ' OffSet starts at Offset1 for each grid and switches to Offset2 past the midpoint of
            ' the range.
            OffSet = Offset1
            ' With proportional mode off, zz and ValAjustado stay at -1. Every column then
            ' satisfies iuna > ValAjustado and takes the first branch below. The same happens when
            ' only one cell is selected.
            zz = -1
            ValAjustado = -1
            If chkProporcional.Checked Then
                For iuna = 0 To Coluna.ColumnCount - 1
                    If Coluna.Item(iuna, 1).Selected Then
                        If zz = -1 Then
                            zz = iuna
                        Else
                            ValAjustado = iuna
                            Exit For
                        End If
                    End If
                Next iuna
                ' The midpoint of the range: zz = 4 and ValAjustado = 10 give 10 - 3 = 7, so
                ' columns 8 to 10 use Offset2. An odd span gives a half, which the Integer
                ' assignment rounds to even: 4 and 9 give 6.5, which becomes 6.
                iValAjustado = (ValAjustado - (ValAjustado - zz) / 2)
            End If
            For iuna = 0 To Coluna.ColumnCount - 1
                If iuna < zz Or iuna > ValAjustado Then
                    Fx = Coluna.Item(iuna, 1).Value
                    ' Unselected columns keep their current Fx, which is still drawn below.
                    If Coluna.Item(iuna, 1).Selected Then
                        Fx = txtFx1.Text

                        Coluna.Item(iuna, 0).Value = lblSigno1.Text
                        Coluna.Item(iuna, 1).Value = Fx
                    End If
                    If Coluna.Item(iuna, 1).Selected Then
                        Coluna.Item(iuna, 2).Value = txtGrado1.Text

                        If chkMaximizer1.Checked Then
                            Coluna.Item(iuna, 2).Style.ForeColor = Color.White
                        Else
                            Coluna.Item(iuna, 2).Style.ForeColor = Color.Black
                        End If
                    End If
                Else
                    ' pp runs from 0 at zz to 1 at ValAjustado. With zz = 4, ValAjustado = 8 and
                    ' iuna = 6, pp is 0.5 and Ego lands halfway between txtEgo1 and txtEgo2. The
                    ' textbox text is converted to numbers implicitly by VB.
                    pp = (iuna - zz) / (ValAjustado - zz)
                    Ego = txtEgo1.Text + (txtEgo2.Text - txtEgo1.Text) * pp
                    Alter = txtAlter1.Text + (txtAlter2.Text - txtAlter1.Text) * pp

                    If iuna > iValAjustado Then OffSet = Offset2

                    ' Ego and Alter are scaled by 20 before EgoAlter_to_Fx, and the sign offset is
                    ' added to the result.
                    Fx = EgoAlter_to_Fx(Ego * 20, Alter * 20) + OffSet

                    Coluna.Item(iuna, 1).Value = Fx
                    ' In this branch the sign cell is derived from Fx compared with MaxFx, not
                    ' from lblSigno1.
                    If Fx > MaxFx Then
                        Coluna.Item(iuna, 0).Value = "-"
                    Else
                        Coluna.Item(iuna, 0).Value = "+"
                    End If
                    Coluna.Item(iuna, 2).Value = txtGrado1.Text
                End If
                ' Every column is drawn, because LimpiarPcb(3) has just cleared both boxes.
                Call DibujaSegmento(CInt(iuna), Fx, g(i))
            Next iuna
        Next i
        Call CuentaDiferentes()

    End Sub


    ''' <summary>
    ''' Fxx(0) holds the count, and Fxx(1) onward hold the distinct Fx values found by a linear
    ''' search across both grids.
    ''' </summary>
    Private Sub CuentaDiferentes()
        Dim Fxx(28) As Integer
        Dim Coluna As DataGridView
        Dim Encontrado As Boolean

        For j = 1 To 2

            Coluna = TabPage1.Controls("DataGridView" & CStr(j))
            For iColuna = 0 To Coluna.ColumnCount - 1
                Encontrado = False

                For bb = 1 To Fxx(0)
                    If Coluna.Item(iColuna, 1).Value = Fxx(bb) Then Encontrado = True : Exit For
                Next bb
                If Encontrado = False Then
                    Fxx(0) = Fxx(0) + 1
                    Fxx(Fxx(0)) = Coluna.Item(iColuna, 1).Value
                End If
            Next iColuna

        Next j
        lblDiferentes.Text = "Fx diferentes" & vbNewLine & Fxx(0)

    End Sub


    ''' <summary>
    ''' Cuadro is a bit mask: bit i clears pcbFunciones(i+1), so 3 clears boxes 1 and 2, and 2 ^
    ''' (Numero - 1) clears a single box. Each cleared box gets gray horizontal lines every EscalaY
    ''' up to 200, a dashed axis at y = 100 and vertical lines every EscalaX.
    ''' </summary>
    Private Sub LimpiarPcb(ByVal Cuadro As Byte)

        Dim j As Byte

        Dim PenEscritaBorde As New System.Drawing.Pen(Color.Blue, 3)
        Dim penVerticales As New System.Drawing.Pen(Color.Black, 1)
        Dim penVerticales1 As New System.Drawing.Pen(Color.Gray, 1)
        Dim penVerticales2 As New System.Drawing.Pen(Color.Black, 2)

        penVerticales.DashStyle = Drawing2D.DashStyle.Dash

        Dim pcbs As New PictureBox
        For i = 0 To 3
            If Cuadro And 2 ^ i Then

                j = i + 1
                pcbs = TabPage1.Controls("pcbFunciones" & CStr(j))

                g(j).Clear(MiColor)

                For y As Short = 0 To 200 Step EscalaY
                    ' The line at y = 100 is skipped here because the dashed axis is drawn there
                    ' instead.
                    If y = 100 Then
                    Else
                        g(j).DrawLine(penVerticales1, 0, y, pcbs.Width - 1, y)
                    End If
                Next y
                g(j).DrawLine(penVerticales, 0, 100, pcbs.Width - 1, 100)

                For x As Short = 0 To pcbs.Width - 1 Step EscalaX
                    g(j).DrawLine(penVerticales1, x, 0, x, 200)
                Next x

                pcbs.Image = bit(j)
            End If

            ' j still holds the number of the most recently cleared box, so the 2-pixel divider at
            ' x = 275 lands on box 1 or 2.
            If j = 1 Or j = 2 Then
                g(j).DrawLine(penVerticales2, 275, 0, 275, 200)
            End If
        Next i
        PenEscritaBorde.Dispose() : penVerticales.Dispose() : penVerticales1.Dispose() : penVerticales2.Dispose()
    End Sub


    ''' <summary>
    ''' Decodes Fx into Ego and Alter and takes Equity as 1 - Ego - Alter, rounded to 2 places. It
    ''' then draws each of the three as a horizontal segment EscalaX pixels wide at column X. The y
    ''' position is 100 + value * 50 * (EscalaY / 10) * cc. For example, with EscalaY = 10, Ego 0.4
    ''' lands at y = 120, or at y = 80 when cc = -1 because Fx exceeds MaxFx.
    ''' </summary>
    Private Sub DibujaSegmento(ByVal X As Integer, ByVal Fx As Integer, ByVal gg As System.Drawing.Graphics)
        Dim Ego, Alter As Single
        Dim Equit As Single
        Dim cc As Integer
        Dim oo As Integer
        Dim zz As Integer

        Ego = Fx_to_EgoAlter(Fx, 0)
        Alter = Fx_to_EgoAlter(Fx, 1)
        Equit = Math.Round(1 - Ego - Alter, 2)

        cc = 1
        If Fx > MaxFx Then cc = -1         '(Offset = 25 para Funciones lineales)

        X = X * EscalaX
        ' zz shifts Alter 2 pixels one way and Equity 2 pixels the other, so equal values stay
        ' visible as separate lines.
        zz = 2 * cc

        oo = 100 + Ego * 50 * (EscalaY / 10) * cc
        gg.DrawLine(PenEgo, X, oo, X + EscalaX, oo)

        oo = 100 + Alter * 50 * (EscalaY / 10) * cc
        gg.DrawLine(PenAlter, X, oo + zz, X + EscalaX, oo + zz)

        oo = 100 + Equit * 50 * (EscalaY / 10) * cc
        gg.DrawLine(PenEquity, X, oo - zz, X + EscalaX, oo - zz)
    End Sub


    ''' <summary>
    ''' Fills the selected Fx cells with random codes and sets their signs from MaxFx. Selected
    ''' degree cells get a random value and a random black or white flag, and then both boxes are
    ''' redrawn.
    ''' </summary>
    Private Sub cmdFxAleatorias_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFxAleatorias.Click
        Dim PtoA As Point
        Dim PtoB As Point
        Dim Coluna As DataGridView
        Dim Fx As Integer
        Dim Ctrl As ControlesFx = New ControlesFx

        Call LimpiarPcb(3)

        For i = 1 To 2
            Coluna = TabPage1.Controls("DataGridView" & CStr(i))
            For iuna = 0 To Coluna.ColumnCount - 1
                Fx = Coluna.Item(iuna, 1).Value
                If Coluna.Item(iuna, 1).Selected Then
                    ' Int(Rnd() * 462) gives 0 to 461, so Fx ranges over 1 to 462.
                    Fx = CInt(Int(Rnd() * 462) + 1)

                    Coluna.Item(iuna, 1).Value = Fx
                    If Fx > MaxFx Then
                        Coluna.Item(iuna, 0).Value = "-"
                    Else
                        Coluna.Item(iuna, 0).Value = "+"
                    End If
                End If
                If Coluna.Item(iuna, 2).Selected Then

                    ' Rounding to one decimal gives values from 0.0 to 1.0.
                    Coluna.Item(iuna, 2).Value = Math.Round(Rnd, 1)

                    If Rnd() > 0.5 Then
                        Coluna.Item(iuna, 2).Style.ForeColor = Color.Black
                    Else
                        Coluna.Item(iuna, 2).Style.ForeColor = Color.White
                    End If
                End If

                Call DibujaSegmento(CInt(iuna), Fx, g(i))
            Next iuna
        Next i

        PtoA.X = 0
        PtoA.Y = 0
        PtoB.X = 50
        PtoB.Y = 50
        ' The line is drawn straight onto the grid with CreateGraphics, so the grid's next repaint
        ' removes it.
        Using Lienzo As Graphics = DataGridView1.CreateGraphics
            Lienzo.DrawLine(Pens.Black, PtoA, PtoB)
        End Using

    End Sub


    ''' <summary>
    ''' Shows the background and font colours of Gene(Jugador) as "R - G - B / R - G - B" and
    ''' previews them on the label.
    ''' </summary>
    Private Sub ActualizaTxtColorines(ByVal Jugador As Short)

        lblColorines.Text = Gene(Jugador).ColorinFondo.R & " - " & Gene(Jugador).ColorinFondo.G & " - " & Gene(Jugador).ColorinFondo.B & _
                            " / " & Gene(Jugador).ColorinFuente.R & " - " & Gene(Jugador).ColorinFuente.G & " - " & Gene(Jugador).ColorinFuente.B
        lblColorines.BackColor = Gene(Jugador).ColorinFondo
        lblColorines.ForeColor = Gene(Jugador).ColorinFuente

    End Sub


    ''' <summary>
    ''' A single selected cell routes its values to txtFx1 and txtGrado1, and a multi-cell selection
    ''' uses the second pair. Without Ctrl held, the other grid's selection is cleared and the
    ''' header is relabelled: grid 1 columns below 13 show "u()", the rest "w()", and grid 2 shows
    ''' "v()". Row 0 flips the sign, row 2 flips the flag colour, and row 1 changes nothing in the
    ''' grid.
    ''' </summary>
    Private Sub DataGridView_CellClick(ByVal sender As DataGridView, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Dim NoMasDeUnAleatoria As Boolean = True
        Dim RowIndex As Short
        Dim ColumnIndex As Short
        Dim Fx As Integer
        Dim Grado As Integer
        Dim Numero As Integer
        Dim txFn As TextBox
        Dim txGr As TextBox

        If sender.SelectedCells.Count = 1 Then
            txFn = txtFx1
            txGr = txtGrado1
        Else
            txFn = txtFx2
            txGr = txtGrado2
        End If
        RowIndex = e.RowIndex
        ColumnIndex = e.ColumnIndex
        Fx = sender.Item(ColumnIndex, 1).Value
        Grado = sender.Item(ColumnIndex, 2).Value * 10
        ' The last character of the grid name picks the grid, so DataGridView1 gives 1.
        Numero = Microsoft.VisualBasic.Right(sender.Name, 1)

        If My.Computer.Keyboard.CtrlKeyDown = False Then
            If Numero = 1 Then
                DataGridView2.ClearSelection()
                If ColumnIndex < 13 Then
                    Label4.Text = "u() ID    Ideal Aim              Ego           Alter       Equity"
                Else
                    Label4.Text = "w() ID    Ideal Aim              Ego           Alter       Equity"
                End If
            Else
                DataGridView1.ClearSelection()
                Label4.Text = "v() ID    Ideal Aim              Ego           Alter       Equity"
            End If
        End If

        If RowIndex = 0 Then
            If sender.Item(ColumnIndex, 0).Value = "+" Then
                sender.Item(ColumnIndex, 0).Value = "-"
                ' The sign flip shifts Fx by 231 each way, so 40 with "+" becomes 271 with "-" and
                ' back again. Only this grid is then cleared and redrawn.
                sender.Item(ColumnIndex, 1).Value = Fx + 256 - 25        '(Offset = 25 para Funciones lineales)
            Else
                sender.Item(ColumnIndex, 0).Value = "+"
                sender.Item(ColumnIndex, 1).Value = Fx - 256 + 25        '(Offset = 25 para Funciones lineales)
            End If
            Call LimpiarPcb(2 ^ (Numero - 1))

            For iuna = 0 To sender.ColumnCount - 1
                Fx = sender.Item(iuna, 1).Value

                Call DibujaSegmento(iuna, Fx, g(Numero))
            Next iuna

        ElseIf RowIndex = 1 Then

        ElseIf RowIndex = 2 Then

            If sender.Item(ColumnIndex, 2).Style.ForeColor = Color.White Then
                sender.Item(ColumnIndex, 2).Style.ForeColor = Color.Black
            Else
                sender.Item(ColumnIndex, 2).Style.ForeColor = Color.White
            End If
        End If

        txFn.Text = sender.Item(ColumnIndex, 1).Value
        txFn.ForeColor = Color.Black
        Call Fx_Controles(txFn)
        txFn.Focus()
        ' The degree is passed times 100. Because NoMasDeUnAleatoria is True here, the flag is
        ' simply whether the text is white.
        Call Grado_y_Max(txGr, sender.Item(ColumnIndex, 2).Value * 100, sender.Item(ColumnIndex, 2).Style.ForeColor = Color.White And NoMasDeUnAleatoria)

        ' Clicks on the sign or degree rows move the selection to the Fx row of the same column.
        ' SeleccionaCalculaSegmentos and cmdFxAleatorias_Click then see that column as selected.
        If RowIndex <> 1 Then
            ' Mono selects the clicked cell after CellClick, so the move waits until the click is done.
            sender.BeginInvoke(New MethodInvoker(Sub()
                                                     sender.Item(ColumnIndex, RowIndex).Selected = False
                                                     sender.Item(ColumnIndex, 1).Selected = True
                                                 End Sub))
        End If

    End Sub


    Private Sub DataGridView_CellDoubleClick(ByVal sender As DataGridView, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        ' Seleccionar misma función para p'arriba y para p'abajo
        Dim Fx As Integer
        Dim Coluna As DataGridView
        Dim iuna As Integer
        Dim FinColuna As Integer

        ' Only a double click on the Fx row acts. Matching cells in both grids are added to the
        ' selection without clearing it.
        If e.RowIndex <> 1 Then Exit Sub

        Fx = sender.Item(e.ColumnIndex, 1).Value

        For iColumna = 1 To 2
            Coluna = TabPage1.Controls("DataGridView" & CStr(iColumna))
            For iuna = 0 To Coluna.ColumnCount - 1
                If Coluna.Item(iuna, 1).Value = Fx Then
                    Coluna.Item(iuna, 1).Selected = True
                End If
            Next iuna
        Next iColumna

    End Sub


    Private Sub TabPage1_Click()

        DataGridView1.ClearSelection()
        DataGridView2.ClearSelection()

    End Sub


    Private Sub TipoBusqueda(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs)
        Dim Numero As Byte

        ' Acts only at the end of a scroll. The last character of the scroll bar's name picks the
        ' txtTipoBusqueda field that receives the new value.
        If e.Type <> ScrollEventType.EndScroll Then Exit Sub

        Numero = Val(Microsoft.VisualBasic.Right(CStr(sender.Name), 1))
        TabPage1.Controls("txtTipoBusqueda" & CStr(Numero)).Text = CStr(e.NewValue)

        Call MarcaTipoBusquedaValidos()

    End Sub


    Private Sub MarcaTipoBusquedaValidos()
        ' Static, so the two fonts are made once and not again at each scroll.
        Static fuenteNormal As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Static fuenteInvalida As New Font("Microsoft Sans Serif", 8.25, FontStyle.Italic)

        txtTipoBusqueda0.Font = fuenteNormal
        txtTipoBusqueda1.Font = fuenteNormal
        ' Italic marks the second search type as invalid for the first one. Values 0 and 1 always
        ' mark it, 2 accepts only 3, and 3 accepts only 2. The text is compared with numbers
        ' through VB's implicit conversion.
        If txtTipoBusqueda0.Text = 0 Then
            txtTipoBusqueda0.Font = fuenteNormal
            txtTipoBusqueda1.Font = fuenteInvalida
        ElseIf txtTipoBusqueda0.Text = 1 Then
            txtTipoBusqueda1.Font = fuenteInvalida
        ElseIf txtTipoBusqueda0.Text = 2 Then
            If txtTipoBusqueda1.Text <> 3 Then
                txtTipoBusqueda1.Font = fuenteInvalida
            End If
        ElseIf txtTipoBusqueda0.Text = 3 Then
            If txtTipoBusqueda1.Text <> 2 Then
                txtTipoBusqueda1.Font = fuenteInvalida
            End If
        Else
            Stop
        End If
    End Sub


    Private Sub lblDirection_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDirection.Click

        If lblDirection.Text = "+" Then
            lblDirection.Text = "-"
        Else
            lblDirection.Text = "+"
        End If

    End Sub


    Private Sub chkEvaluaRivalDeEvaluado_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEvaluaRivalDeEvaluado.Click
    End Sub


    Private Sub Colorines(ByVal sender As HScrollBar, ByVal e As System.Windows.Forms.ScrollEventArgs)

        ' NewValue is written into the bar first, so the label and preview read the position being
        ' scrolled to. Gene(0) takes these colours only through Controles_a_Gene0 with bit 8.
        sender.Value = e.NewValue

        lblColorines.Text = hsbColor0.Value & " - " & hsbColor1.Value & " - " & hsbColor2.Value & _
                            " / " & hsbColor3.Value & " - " & hsbColor4.Value & " - " & hsbColor5.Value
        lblColorines.BackColor = Color.FromArgb(hsbColor0.Value, hsbColor1.Value, hsbColor2.Value)
        lblColorines.ForeColor = Color.FromArgb(hsbColor3.Value, hsbColor4.Value, hsbColor5.Value)

    End Sub


    ''' <summary>
    ''' The button text is what Controles_a_Gene0 reads for the Male field.
    ''' </summary>
    Private Sub cmdMale_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMale.Click

        If cmdMale.Text = "Male" Then
            cmdMale.Text = "Female"
        Else
            cmdMale.Text = "Male"
        End If

    End Sub


    Private Sub RadioButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Numero As Short

        ' The player number is passed as both arguments to CargarGenoma.
        Numero = txtJugador.Text
        Call CargarGenoma(Numero, Numero)

    End Sub


    Private Sub chkProporcional_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkProporcional.Click

        Call SeleccionaCalculaSegmentos()

    End Sub


    Private Sub chkParticipa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkParticipa.Click

        ' Column 4 of DataGridView5 covers rows 0 to 19, mapped to genes from GenePoolBuffer + 1
        ' on. chkMuta_Click does the same with column 5.
        Call Participaciones(DataGridView5, Gene, 4, 0, 19, CShort(GenoType.GenePoolBuffer + 1))

    End Sub


    Private Sub chkMuta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMuta.Click

        Call Participaciones(DataGridView5, Gene, 5, 0, 19, CShort(GenoType.GenePoolBuffer + 1))

    End Sub


    Private Sub DataGridView5_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView5.CellEndEdit
        Dim Fila, Columna As Byte

        Fila = e.RowIndex
        Columna = e.ColumnIndex
        ' An edit in column 3 renames the gene matching that row, so row 0 renames
        ' Gene(GenePoolBuffer + 1) and then refreshes the world list for entry 1. Columns 4 and 5
        ' go to ParticipacionesCellEndEdit.
        If Columna = 3 Then
            Gene(GenoType.GenePoolBuffer + Fila + 1).Nombre = DataGridView5.CurrentCell.Value
            DataGridView5.ClearSelection()
            Call AjustarListaMundo(Fila + 1)
        ElseIf Columna = 4 Then
            Call ParticipacionesCellEndEdit(DataGridView5, Gene, 4, Fila, 0, 19, CShort(GenoType.GenePoolBuffer + 1))
        ElseIf Columna = 5 Then
            Call ParticipacionesCellEndEdit(DataGridView5, Gene, 5, Fila, 0, 19, CShort(GenoType.GenePoolBuffer + 1))
        End If
    End Sub


    Public Sub txtJugador_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJugador.TextChanged
    End Sub


    Private Sub txtJugador_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJugador.GotFocus
        ' Keeps the value shown on entry, so txtJugador_Validated can restore it.
        ValPrevioJugador = txtJugador.Text
    End Sub


    ''' <summary>
    ''' A player number outside 1 to XnYn restores the remembered value and scroll position. A valid
    ''' number syncs the scroll bar and loads that player's genome using its EspeciePasada.
    ''' </summary>
    Public Sub txtJugador_Validated()
        Dim Jugador As Integer

        Jugador = txtJugador.Text
        If Jugador < 1 Or Jugador > XnYn Then
            txtJugador.Text = ValPrevioJugador
            Jugador = ValPrevioJugador
            hsbJugador0.Value = ValPrevioJugador
        Else
            hsbJugador0.Value = Jugador
            Call CargarGenoma(CShort(Jugador), GenoType.Individuo(Jugador).EspeciePasada)
        End If
    End Sub

End Class
