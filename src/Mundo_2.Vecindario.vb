' Shows a chosen player's neighbourhood and play history in grids, and sends a selected play into
' Form1 so it can be drawn there. MarcarVecindario fills the 5×5 neighbourhood grid. Unless it is
' asked for labels only, it calls LlenarHistorial to list the central player's plays and then
' clicks a row in DataGridView3, which leads on to VerJugada. LlenarHistorial writes role strings
' such as "R 3"/"C 1" and marks maximizer grades with white text, and VerJugada and
' MarcarEvaluadas read those strings and colours back, so the formats must stay in step. The
' player numbers come from the header texts of DataGridView4 and DataGridView6, and
' MarcarEvaluadas changes the rival's Historial entries only for its own run and restores them at
' the end.
Partial Public Class Mundo_2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the current row of a history grid into Form1's four function slots and its decision
    ''' grid, then has Form1 repaint the equilibria for the chosen column pair. It relies on the
    ''' cell formats written by LlenarHistorial.
    ''' </summary>
    Private Sub VerJugada(ByVal Tabla As DataGridView)
        Dim Jugador As Byte
        Dim FilaR As Byte, Decis As Byte
        Dim ColumnaFx As Byte
        Dim Funcion As TextBox, Mach As CheckBox, Grado As TextBox, Grado1 As HScrollBar
        Dim Columnas(4) As Byte, Col As Byte, Fx As String
        Dim Deci As Byte
        Dim Grade As Single
        Dim Mach0 As Boolean
        Dim Parecido As Short

        ' Only DataGridView3 and DataGridView5 are handled; any other grid leaves Jugador at 0,
        ' and the Controls lookups below then look for "txtFx0" and similar names.
        Select Case Tabla.Name
            Case "DataGridView3" 'Evaluado
                Jugador = 1
                Parecido = DataGridView4.Columns(0).HeaderText
            Case "DataGridView5" 'Evaluador
                Jugador = 2
                Parecido = DataGridView6.Columns(0).HeaderText
        End Select

        ' Any non-zero InfoCompleta makes Form1's tables transparent.
        If InfoCompleta <> 0 Then
            Form1.chkTransparencia.Checked = True 'Poner las Ty de Form1 de forma transparente
        Else
            Form1.chkTransparencia.Checked = False 'Poner las Ty de Form1 de forma opaca
        End If


        ' The controls are found by name, so player 1 uses txtFx1/txtGrado1/chkMaximizer1 and
        ' player 2 uses the ones ending in 2.
        Funcion = Controls("txtFx" & Jugador)
        Grado = Controls("txtGrado" & Jugador)
        Mach = Controls("chkMaximizer" & Jugador)

        Form1.txtFx5.Text = Funcion.Text
        Fx_Controles(Form1.txtFx5)
        ' The grade is passed scaled by 100, so a grade of 0.7 reaches Grado_y_Max as 70. The same
        ' scaling is used for the four slots below.
        Grado_y_Max(Form1.txtGrado5, Grado.Text * 100, Mach.Checked)


        ' FilaR is 1-based and every cell access subtracts 1 again. Being a Byte, it overflows
        ' past 255 rows.
        FilaR = Tabla.CurrentRow.Index + 1

        Decis = Tabla.Item(3, FilaR - 1).Value

        ' Column 9 starts with "R " or "C " (see LlenarHistorial). For "C", Form1's slots 1–4 take
        ' columns 11, 13, 7, 5, so the opponent's functions come first; for "R" they take 5, 7,
        ' 13, 11. Col and ColumnaFx read only the last character, so they handle one-digit
        ' positions only: "R 3" gives 2.
        If Microsoft.VisualBasic.Left(Tabla.Item(9, FilaR - 1).Value, 1) = "C" Then 'Evaluado
            Columnas(1) = 11
            Columnas(2) = 13
            Columnas(3) = 7
            Columnas(4) = 5
            Col = Microsoft.VisualBasic.Right(Tabla.Item(9, FilaR - 1).Value, 1) - 1 ' Columna Fx en la que apretó el Evaluado
            ColumnaFx = Microsoft.VisualBasic.Right(Tabla.Item(10, FilaR - 1).Value, 1) - 1 ' Columna Fx en la que apretó la víctima
        Else
            Columnas(1) = 5
            Columnas(2) = 7
            Columnas(3) = 13
            Columnas(4) = 11
            Col = Microsoft.VisualBasic.Right(Tabla.Item(10, FilaR - 1).Value, 1) - 1
            ColumnaFx = Microsoft.VisualBasic.Right(Tabla.Item(9, FilaR - 1).Value, 1) - 1
        End If

        ' Each slot takes the function from column Columnas(Deci) and the grade from the column
        ' right after it.
        For Deci = 1 To 4
            Funcion = Form1.Controls("txtFx" & Deci)
            Mach = Form1.Controls("chkMaximizer" & Deci)
            Grado = Form1.Controls("txtGrado" & Deci)
            Grado1 = Form1.Controls("hsbGrado" & Deci)

            Fx = Tabla.Item(Columnas(Deci), FilaR - 1).Value
            Funcion.Text = Fx
            Fx_Controles(Funcion)

            ' White text on a grade cell is how LlenarHistorial marks a maximizer. This colour is
            ' the only source of the flag here.
            If Tabla.Item(Columnas(Deci) + 1, FilaR - 1).Style.ForeColor = Color.White Then
                Mach0 = True
            Else
                Mach0 = False
            End If
            Grade = Tabla.Item(Columnas(Deci) + 1, FilaR - 1).Value

            Grado_y_Max(Grado, Grade * 100, Mach0)
        Next

        ' Selecting the cell alone does not run Form1's click logic, so the handler is called
        ' directly with matching arguments for column 1 and the row Decis.
        Form1.DataGridView0.CurrentCell = Form1.DataGridView0(1, Decis)
        Dim RC As New DataGridViewCellEventArgs(1, Decis)
        Form1.DataGridView0_CellClick(Form1.DataGridView0, RC)

        ' The two columns are packed as tens and units, so ColumnaFx 2 and Col 1 give 21.
        ' ActualDecision is set back to 99 after PintarEquilibrios so later paints do not see this
        ' pair.
        ActualDecision = (ColumnaFx * 10) + Col
        Form1.PintarEquilibrios()
        ActualDecision = 99
    End Sub

    '**************************************************************************
    'Marca con color violeta los datos que se solaparían


    Private Sub MarcarEvaluadas()
        Dim Nodo As Short, Rival As Short
        Dim JugadaConsiderada As Short
        Dim Especie As Short, NC As Byte
        Dim NN As Decimal, HC As Byte, Par As Single, DecG As Byte, ParO As DosDecimales
        Dim Haberse As Boolean, SoloValoresSonic As Boolean
        Dim Racismo As Single, Jugada2Dejar As Byte, ColOpuesta As Short
        Dim Col As Short, Deciso As Byte
        Dim NewPay As Single, Fx As Short, MaxMin As Short, ColumnaFx As Byte
        Dim SemejanzaE As Single, Ci As Integer

        ' Nodo and Rival are the player numbers shown in the header cells of DataGridView4 and
        ' DataGridView6. DecG is the play number in the current cell of DataGridView5.
        Rival = DataGridView6.Columns(0).HeaderCell.Value
        Nodo = DataGridView4.Columns(0).HeaderCell.Value
        DecG = DataGridView5.CurrentCell.Value     'Jugada elegida por el vecino-jugador

        Especie = DataGridView3.CurrentRow.Cells(0).Value
        JugadaConsiderada = Individuo(Nodo).EspeciePasada
        ' NC and HC save the rival's play count and field 6 of play DecG. Both are overwritten
        ' below for this evaluation only and restored at the end of the sub.
        NC = Historial(Rival, 0, 0)
        HC = Historial(Rival, DecG, 6)

        Historial(Rival, 0, 0) = DecG           '---  Tengo que crear esta jugada previamente para poder valorarla

        ' This applies only if play DecG was against Nodo. Column 4 "1" sets field 6 of that play
        ' to 0 and reduces the count by the gene's EvaluaRivalDeEvaluado. Any other value cuts the
        ' count back to DecG - 1. The italic font marks the decision cells affected.
        If DataGridView5.Rows(DecG - 1).Cells(1).Value = Nodo Then
            If DataGridView5.Rows(DecG - 1).Cells(4).Value = "1" Then    'Jugador-Vecino ha Restablecido la cooperación
                DataGridView5.Rows(DecG - 1).Cells(10).Style.Font = MiItalic8               'La decisión Acep la pone en CURSIVA
                Historial(Rival, DecG, 6) = 0
                Historial(Rival, 0, 0) = DecG - Gene(JugadaConsiderada).EvaluaRivalDeEvaluado
            ElseIf DataGridView5.Rows(DecG - 1).Cells(4).Value = "2" Then
                DataGridView5.Rows(DecG - 1).Cells(9).Style.Font = MiItalic8
                Historial(Rival, 0, 0) = DecG - 1
            Else         ' Lo dejó jugar: no. utili=0 y no.evalu=1
                DataGridView5.Rows(DecG - 1).Cells(9).Style.Font = MiItalic8               'La decisión Acep la pone en CURSIVA
                DataGridView5.Rows(DecG - 1).Cells(10).Style.Font = MiItalic8               'La decisión Acep la pone en CURSIVA
                Historial(Rival, 0, 0) = DecG - 1
            End If
        End If

        ' ReDim without Preserve empties the array. The loop further down reads whatever count and
        ' entries are stored into it after this point.
        ReDim HistorialEvaluacion(XnYn, 192)

        SoloValoresSonic = False
        Haberse = False

        ParO = Promedios(Nodo, Rival)
        Par = Math.Round(ParO.Original, 2)

        ' Bit &H100 means the average is carried in the low byte in tenths. For example &H10C
        ' gives 12 / 10 = 1.2, shown as "[1.2]", and similarity weighting is turned off.
        If HistorialVectores(Nodo, Especie).Original And &H100 Then
            Par = (HistorialVectores(Nodo, Especie).Original And &HFF) / 10
            DataGridView8(1, 0).Value = "[" & Par & "]"
            SoloValoresSonic = False
            Haberse = False
        ElseIf HistorialVectores(Nodo, Especie).Original And &H200 Then
            DataGridView8(1, 0).Value = "/" & Par & "/"  'PayOff Anormal
            If Math.Round(Par, 1) = 1.2 Then
                SoloValoresSonic = False
                Haberse = False
            Else
                SoloValoresSonic = True
                Haberse = True
                If Math.Round(Par, 1) = 1.1 Then Stop
            End If
        Else
            DataGridView8(1, 0).Value = Par
            SoloValoresSonic = True
            Haberse = True
        End If

        SemejanzaE = CalcularSemejanza(Individuo(Nodo).EspeciePasada, Individuo(Rival).EspeciePasada)		'Valor de Similitud (1 a -1)

        DataGridView8(0, 1).Value = "Parecido entre " & Nodo & " y " & Rival & "  [ -1 to 1]"
        DataGridView8(1, 1).Value = SemejanzaE

        Racismo = Gene(Individuo(Nodo).EspeciePasada).Racismo

        DataGridView8(1, 2).Value = Racismo

        ' The similarity (from -1 to 1) times the gene's Racismo gives the payoff adjustment. It
        ' is only displayed here.
        NewPay = Math.Round(SemejanzaE * Racismo, 2)
        DataGridView8(1, 3).Value = NewPay

        ' The weighted average is used only if the checkbox is ticked and no flag above turned it
        ' off. Otherwise the plain average is used and rows 1–3 turn italic to show they were not
        ' applied.
        If chkRacismo.Checked = True And SoloValoresSonic = True Then
            NN = Math.Round(ParO.TrasRacismo, 2)
            DataGridView8.Rows(1).Cells(1).Style.Font = MiRegular8
            DataGridView8.Rows(2).Cells(1).Style.Font = MiRegular8
            DataGridView8.Rows(3).Cells(1).Style.Font = MiRegular8
        Else
            NN = Par                  'Solo calculado con los valores sonicos
            DataGridView8.Rows(1).Cells(1).Style.Font = MiItalic8
            DataGridView8.Rows(2).Cells(1).Style.Font = MiItalic8
            DataGridView8.Rows(3).Cells(1).Style.Font = MiItalic8
        End If

        DataGridView8(1, 4).Value = NN
        ' AwayFromZero rounds 1.25 to 1.3, where the default banker's rounding would give 1.2.
        DataGridView8(1, 5).Value = Math.Round(NN, 1, MidpointRounding.AwayFromZero)

        ' TrasTembleque uses the same layout: a value in tenths in the low byte, with &H100 shown
        ' as "> x <" and &H200 as "[x]".
        DataGridView8(1, 6).Value = (HistorialVectores(Nodo, Especie).TrasTembleque And &HFF) / 10
        If HistorialVectores(Nodo, Especie).TrasTembleque And &H100 Then
            DataGridView8(1, 6).Value = "> " & Math.Round((HistorialVectores(Nodo, Especie).TrasTembleque And &HFF) / 10, 1, MidpointRounding.AwayFromZero) & " <"
        ElseIf HistorialVectores(Nodo, Especie).TrasTembleque And &H200 Then
            DataGridView8(1, 6).Value = "[" & Math.Round((HistorialVectores(Nodo, Especie).TrasTembleque And &HFF) / 10, 1, MidpointRounding.AwayFromZero) & "]"
        End If


        ' Entry 0 holds the count in its low 9 bits. Each further entry holds a 1-based play
        ' number in its low 9 bits, with flag &H200 choosing violet instead of aquamarine.
        For Ci = 1 To HistorialEvaluacion(Nodo, 0) And &H1FF
            Deciso = HistorialEvaluacion(Nodo, Ci) And &H1FF
            If HistorialEvaluacion(Nodo, Ci) And &H200 Then
                ' The column marked is 15 plus the gene's EvaluaRivalDeEvaluado, so it moves with
                ' that setting.
                DataGridView5.Rows(Deciso - 1).Cells(15 + Gene(JugadaConsiderada).EvaluaRivalDeEvaluado).Style.BackColor = Color.BlueViolet
                DataGridView8(1, 0).Value = ")" & Par & "("
            Else
                DataGridView5.Rows(Deciso - 1).Cells(15 + Gene(JugadaConsiderada).EvaluaRivalDeEvaluado).Style.BackColor = Color.Aquamarine
            End If
        Next

        If DataGridView5.Rows(DecG - 1).Cells(1).Value = Nodo Then
            If DataGridView5.Rows(DecG - 1).Cells(4).Value = 1 Then    'Jugador-Vecino ha Restablecido la cooperación
                ' An "R" in column 9 means the row's own position is the digit minus 1 and the
                ' opposite one is unused (-1), with Jugada2Dejar 1. Otherwise the roles swap and
                ' Jugada2Dejar is 2.
                If Microsoft.VisualBasic.Left(DataGridView5.Rows(DecG - 1).Cells(9).Value, 1) = "R" Then
                    Col = Microsoft.VisualBasic.Right(DataGridView5.Rows(DecG - 1).Cells(9).Value, 1) - 1
                    ColOpuesta = -1
                    Jugada2Dejar = 1
                Else
                    ColOpuesta = Microsoft.VisualBasic.Right(DataGridView5.Rows(DecG - 1).Cells(9).Value, 1) - 1
                    Col = -1
                    Jugada2Dejar = 2
                End If
                ColumnaFx = DataGridView5.Rows(DecG - 1).Cells(3).Value
                ' The function and maximizer come from fixed index 13 of the gene's own tables,
                ' not from the play's row. The result replaces column 15.
                Fx = Gene(JugadaConsiderada).PropiaFx(13)
                MaxMin = Gene(JugadaConsiderada).PropiaMax(13)
                NewPay = Valorar(ColumnaFx, Jugada2Dejar, Col, ColOpuesta, Fx, MaxMin)
                DataGridView5.Rows(DecG - 1).Cells(15).Value = NewPay
            End If
        End If

        ' These lines restore the two Historial values saved at the start. Any early exit before
        ' this point would leave them changed.
        Historial(Rival, 0, 0) = NC
        Historial(Rival, DecG, 6) = HC

    End Sub

    ''' <summary>
    ''' Fills DataGridView2 with two grid rows per neighbourhood row. Row Fila*2 holds the neighbour
    ''' numbers and row Fila*2+1 holds their points in the species colours. Bold marks the
    ''' neighbours whose second Vecindario field is non-zero.
    ''' </summary>
    Public Sub MarcarVecindario(ByVal JugadorCentral As Integer, Optional ByVal SoloRotulos As Boolean = False, Optional ByVal FilaMarcada As Short = 0)
        Dim Divisor As Integer
        Dim Especie As Short, Vecino As Short, Rival As Short
        Dim Fila As Byte, Col As Byte
        Dim RC As DataGridViewCellEventArgs

        For Fila = 0 To 4
            For Col = 0 To 4
                Vecino = Vecindario(JugadorCentral, Fila, Col, 0)
                DataGridView2(Col, Fila * 2).Value = Vecino
                Especie = Individuo(Vecino).EspeciePasada
                With DataGridView2(Col, Fila * 2 + 1)
                    Divisor = 1
                    ' A neighbour that has not played yet keeps its points whole, as in the rules.
                    If chkDivideJugadas.Checked And Historial(Vecino, 0, 0) <> 0 Then Divisor = Historial(Vecino, 0, 0)
                    ' Points are scaled by MultiPor and, if the checkbox is ticked, by the number
                    ' of plays. For example 600 points, MultiPor 10 and 3 plays show 20.
                    .Value = Math.Round(Individuo(Vecino).Puntos / MultiPor / Divisor, 2)
                    .Style.BackColor = Gene(Especie).ColorinFondo
                    .Style.ForeColor = Gene(Especie).ColorinFuente
                End With
                If Vecindario(JugadorCentral, Fila, Col, 1) = 0 Then
                    DataGridView2(Col, Fila * 2).Style.Font = MiRegular
                Else
                    DataGridView2(Col, Fila * 2).Style.Font = MiBold
                End If
            Next
        Next

        ' SoloRotulos updates only the grid and skips the labels, the history table and the
        ' simulated row click.
        If Not SoloRotulos Then
            lblRotulo2.BackColor = Gene(Individuo(JugadorCentral).EspeciePasada).ColorinFondo
            lblRotulo2.ForeColor = Gene(Individuo(JugadorCentral).EspeciePasada).ColorinFuente
            lblRotulo5.Text = JugadorCentral & " 's evaluation w() ->"
            lblRotulo5.BackColor = Gene(Individuo(JugadorCentral).EspeciePasada).ColorinFondo
            lblRotulo5.ForeColor = Gene(Individuo(JugadorCentral).EspeciePasada).ColorinFuente
            DataGridView8(0, 0).Value = JugadorCentral & " 's evaluation average ->"
            DataGridView8(0, 0).Style.BackColor = Gene(Individuo(JugadorCentral).EspeciePasada).ColorinFondo
            DataGridView8(0, 0).Style.ForeColor = Gene(Individuo(JugadorCentral).EspeciePasada).ColorinFuente
            lblInfo.Text = InfoCelda_Dgv2(2, 5)
            LlenarHistorial(JugadorCentral, DataGridView3, DataGridView4)
            ' The history row is clicked only if the opponent of the central player's first play
            ' has at least one play of its own. FilaMarcada must be a valid row of DataGridView3.
            Rival = Historial(JugadorCentral, 1, 0)
            If Historial(Rival, 0, 0) > 0 Then
                RC = New DataGridViewCellEventArgs(0, FilaMarcada)
                DataGridView3.CurrentCell = DataGridView3(0, FilaMarcada)
                DataGridView3_CellClick(DataGridView3, RC)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds Tabla with one row per play of JugadorCentral, from 1 to Historial(J,0,0). Each row
    ''' gets the play data, both players' function tables and two Valorar scores made with the
    ''' function in txtFx1 or txtFx2, depending on which grid is filled.
    ''' </summary>
    Private Sub LlenarHistorial(ByVal JugadorCentral As Integer, ByVal Tabla As DataGridView, ByVal Cabeza As DataGridView)
        Dim Part2Cons As Byte, Ultimo As Integer
        Dim ImpM1 As Byte, ContD As Integer, JugFila As Short, ColFx As Short, Maximizador As Byte
        Dim Derecho As Byte, Desplazado As Byte, ContFx As Byte
        Dim C6 As Integer, C5 As Integer, C8 As Short, C7 As Short
        Dim Paren As Short

        Cabeza.Columns(0).HeaderText = JugadorCentral
        Cabeza.Columns(0).HeaderCell.Style.BackColor = Gene(Individuo(JugadorCentral).EspeciePasada).ColorinFondo
        Cabeza.Columns(0).HeaderCell.Style.ForeColor = Gene(Individuo(JugadorCentral).EspeciePasada).ColorinFuente
        Cabeza.Columns(0).HeaderCell.Style.Font = MiBold8
        ' Mono does not repaint a header whose text or style alone changes.
        Cabeza.Invalidate()

        ' Setting RowCount to 0 clears all rows and the current cell, so callers that need a
        ' selection must set it again afterwards.
        Tabla.RowCount = 0
        Ultimo = Historial(JugadorCentral, 0, 0)

        For ContD = 1 To Ultimo
            ContFx = ContD - 1
            Tabla.Rows.Add()
            Tabla(0, ContFx).Value = ContD
            JugFila = Historial(JugadorCentral, ContD, 0)
            Tabla(1, ContFx).Value = JugFila
            Tabla(1, ContFx).Style.BackColor = Gene(Individuo(JugFila).EspeciePasada).ColorinFondo
            Tabla(1, ContFx).Style.ForeColor = Gene(Individuo(JugFila).EspeciePasada).ColorinFuente
            Tabla(2, ContFx).Value = Historial(JugadorCentral, ContD, 1)
            Tabla(3, ContFx).Value = Historial(JugadorCentral, ContD, 2)
            Part2Cons = Historial(JugadorCentral, ContD, 2)
            Tabla(4, ContFx).Value = Historial(JugadorCentral, ContD, 3)
            If Historial(JugadorCentral, ContD, 3) = 1 Then
                Tabla.Item(9, ContFx).Style.Font = MiBold
            ElseIf Historial(JugadorCentral, ContD, 3) = 2 Then
                Tabla.Item(10, ContFx).Style.Font = MiBold
            End If

            ' A field-4 value of 0 puts "R" in column 9 and "C" in column 10, with Derecho and
            ' Desplazado taken from fields 5 and 6 minus 1. Any other value swaps both the letters
            ' and the fields. For example, fields 0, 3 and 1 give "R 3", "C 1", Derecho 2 and
            ' Desplazado 0.
            ImpM1 = Historial(JugadorCentral, ContD, 4) + 1
            If ImpM1 = 1 Then
                Tabla(9, ContFx).Value = "R "
                Tabla(10, ContFx).Value = "C "
                Derecho = Historial(JugadorCentral, ContD, 5) - 1
                Desplazado = Historial(JugadorCentral, ContD, 6) - 1
            Else
                Tabla(9, ContFx).Value = "C "
                Tabla(10, ContFx).Value = "R "
                Desplazado = Historial(JugadorCentral, ContD, 5) - 1
                Derecho = Historial(JugadorCentral, ContD, 6) - 1
            End If

            Tabla(9, ContFx).Value &= Historial(JugadorCentral, ContD, 5)
            Tabla(10, ContFx).Value &= Historial(JugadorCentral, ContD, 6)

            C5 = JugadorCentral
            ' C8 is the low byte of the central player's TrasTembleque for this play and is the
            ' index into its gene tables. C7 is the same for the opponent, taken from the
            ' opponent's play number stored in field 1.
            C8 = HistorialVectores(C5, ContD).TrasTembleque And &HFF
            C6 = Historial(C5, ContD, 0)
            C7 = HistorialVectores(C6, Historial(C5, ContD, 1)).TrasTembleque And &HFF

            ' Field 3 chooses which side's "Ajena" columns are italic: 2 sets bit 1 (columns 7–8)
            ' and 1 sets bit 2 (columns 13–14). With neither, the low two bits of InfoCompleta
            ' decide.
            Paren = 0
            If Historial(JugadorCentral, ContD, 3) = 2 Then Paren = 1
            If Historial(JugadorCentral, ContD, 3) = 1 Then Paren = 2
            If Paren = 0 Then Paren = InfoCompleta And 3

            C5 = Individuo(C5).EspeciePasada
            C6 = Individuo(C6).EspeciePasada

            ' Grades are stored in tenths and shown divided by 10. White text marks a maximizer so
            ' that VerJugada can read it back.
            Tabla(5, ContFx).Value = Gene(C5).PropiaFx(C8)
            Tabla(6, ContFx).Value = Gene(C5).PropiaGrado(C8) / 10
            If Gene(C5).PropiaMax(C8) = 1 Then Tabla(6, ContFx).Style.ForeColor = Color.White
            Tabla(7, ContFx).Value = Gene(C5).AjenaFx(C8)
            Tabla(8, ContFx).Value = Gene(C5).AjenaGrado(C8) / 10
            If Gene(C5).AjenaMax(C8) = 1 Then Tabla(8, ContFx).Style.ForeColor = Color.White
            If (Paren And 1) = 1 Then
                Tabla(7, ContFx).Style.Font = MiItalic8
                Tabla(8, ContFx).Style.Font = MiItalic8
            End If

            Tabla(11, ContFx).Value = Gene(C6).PropiaFx(C7)
            Tabla(12, ContFx).Value = Gene(C6).PropiaGrado(C7) / 10
            If Gene(C6).PropiaMax(C7) = 1 Then Tabla(12, ContFx).Style.ForeColor = Color.White
            Tabla(13, ContFx).Value = Gene(C6).AjenaFx(C7)
            Tabla(14, ContFx).Value = Gene(C6).AjenaGrado(C7) / 10
            If Gene(C6).AjenaMax(C7) = 1 Then Tabla(14, ContFx).Style.ForeColor = Color.White
            If (Paren And 2) = 2 Then
                Tabla(13, ContFx).Style.Font = MiItalic8
                Tabla(14, ContFx).Style.Font = MiItalic8
            End If


            If Tabla.Name = "DataGridView3" Then
                ColFx = CShort(txtFx1.Text)
                ' A True checkbox is -1 in Visual Basic, so And 1 turns the state into 1 or 0.
                Maximizador = chkMaximizer1.Checked And 1
            ElseIf Tabla.Name = "DataGridView5" Then
                ColFx = CShort(txtFx2.Text)
                Maximizador = chkMaximizer2.Checked And 1
            End If

            ' Column 16 scores the same play with the role flipped, because 3 - ImpM1 swaps 1 and
            ' 2.
            Tabla(15, ContFx).Value = Valorar(Part2Cons, ImpM1, Derecho, Desplazado, ColFx, Maximizador)
            Tabla(16, ContFx).Value = Valorar(Part2Cons, Math.Abs(3 - ImpM1), Derecho, Desplazado, ColFx, Maximizador)

        Next
    End Sub

    ''' <summary>
    ''' Refreshes the evaluated player's history after a function changes, keeping the same row
    ''' selected.
    ''' </summary>
    Public Sub Reevaluacion()
        Dim F As Integer
        'Cuando cambio alguna Fx
        'Hay que bajar la lista de HISTORIAL con la Fx apropiada y evaluar.
        If DataGridView3.Rows.Count = 0 Then Exit Sub
        F = DataGridView3.CurrentRow.Index

        LlenarHistorial(DataGridView4.Columns(0).HeaderText, DataGridView3, DataGridView4)

        ' The row index is restored because LlenarHistorial cleared the current cell, and
        ' VerJugada reads CurrentRow.
        DataGridView3.CurrentCell = DataGridView3(0, F)

        VerJugada(DataGridView3)
    End Sub
    ''' <summary>
    ''' Opens the strategy editor on the genome of the player shown in DataGridView4's header.
    ''' </summary>
    Private Sub cmdEditorEstrategias_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditorEstrategias.Click

        frmFuncion_Funciones_7.Show()
        frmFuncion_Funciones_7.WindowState = FormWindowState.Normal
        frmFuncion_Funciones_7.BringToFront()

        Dim JugadorCentral As Short
        JugadorCentral = DataGridView4.Columns(0).HeaderText
        frmFuncion_Funciones_7.CargarGenoma(JugadorCentral, Individuo(JugadorCentral).EspeciePasada)
        ' Maximum is set before Value because a scroll bar rejects a Value outside its range.
        frmFuncion_Funciones_7.hsbJugador0.Maximum = XnYn + 10 - 1
        frmFuncion_Funciones_7.hsbJugador0.Value = JugadorCentral
    End Sub

    ''' <summary>
    ''' Shows Form4, restoring it if minimized and bringing it to the front.
    ''' </summary>
    Private Sub cmdChart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChart.Click

        Form4.Show()
        Form4.WindowState = FormWindowState.Normal
        Form4.BringToFront()

    End Sub

End Class
