' Runs the payoff-table screens of the form. A two-player game edited in the first grid is stored
' in PagoJ1 and PagoJ2, its derived functions are recomputed, and equilibria are searched for and
' painted on the other grids. Each grid gives every game column two cells: the row player's payoff
' in the even cell and the column player's payoff in the odd cell, plus an extra column 10 and row
' 5 for per-strategy values. PintarEquilibrios picks one equilibrium per table and, in the
' sequential modes, passes the first mover's pick into the other table's search. PintarEvaluacion
' then scores the chosen cell. Other handlers copy the game into numbered slots, format the grids,
' and move a user-chosen evaluation function between text boxes, stored fields and the Mundo_2
' form.
Option Explicit On
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Searches the game twice, once in table 2 (functions 1 and 2) and once in table 3 (functions
    ''' 3 and 4), then marks the chosen cell on the game grid and fills the margin values. The order
    ''' of the searches depends on the mode: each search refills Equilibrio, so each result is read
    ''' right after its own search.
    ''' </summary>
    Sub PintarEquilibrios()
        ' Mode is 0 when neither RadioButton4 nor RadioButton5 is checked. In that case both
        ' searches get -1 as the fixed decision and run independently.
        Dim Simultaneas As Byte
        If RadioButton4.Checked Then Simultaneas = 1
        If RadioButton5.Checked Then Simultaneas = 2
        'Primero zonas no simultaneas
        'J1 no simultaneo
        If Simultaneas < 2 Then
            ' Grades are scaled by ten, so "0.5" becomes 5. Text that is not a number makes the
            ' conversion throw.
            BuscarEquilibrios(0, txtFx1.Text, txtFx2.Text, chkMaximizer1.Checked, chkMaximizer2.Checked, CShort(txtGrado1.Text * 10), CShort(txtGrado2.Text * 10), Simultaneas, chkPayOffDominant1.Checked, -1)
            DecisionF = SeleccionarUnEquilibrio(False, 1)
            ' Element 0 of Equilibrio holds the number of equilibria found in its F field; entries
            ' 1 up to that count hold the cells.
            lblEquilibrios1.Text = CStr(Equilibrio(0).F)
            ' The table is whitened before painting so that marks from the previous search do not
            ' stay. The deontic marks come after the equilibria and overwrite them in the cells
            ' they share.
            ChapuzaBlanquear(DataGridView2)
            PintarPosiblesEquilibrios(DataGridView2)
            If chkMaximizer1.Checked = False Then PintarFinesDeont(0, 1, txtFx1.Text, CType(txtGrado1.Text, Single), 0, DataGridView2)
            If chkMaximizer2.Checked = False Then PintarFinesDeont(0, 2, txtFx2.Text, CType(txtGrado2.Text, Single), 0, DataGridView2)
        End If
        ' In mode 1 the column search gets DecisionF, the row already chosen from table 2.
        If Simultaneas = 1 Then
            'J1 simultaneo
            BuscarEquilibrios(0, txtFx3.Text, txtFx4.Text, chkMaximizer3.Checked, chkMaximizer4.Checked, CShort(txtGrado3.Text * 10), CShort(txtGrado4.Text * 10), Simultaneas, chkPayOffDominant2.Checked, DecisionF)
            DecisionC = SeleccionarUnEquilibrio(False, 2)
            lblEquilibrios2.Text = CStr(Equilibrio(0).F)
            ChapuzaBlanquear(DataGridView3)
            PintarPosiblesEquilibrios(DataGridView3)
            If chkMaximizer3.Checked = False Then PintarFinesDeont(0, 1, txtFx3.Text, CType(txtGrado3.Text, Single), Simultaneas, DataGridView3)
            If chkMaximizer4.Checked = False Then PintarFinesDeont(0, 2, txtFx4.Text, CType(txtGrado4.Text, Single), 0, DataGridView3)
        Else
            'J1 simultaneo
            BuscarEquilibrios(0, txtFx3.Text, txtFx4.Text, chkMaximizer3.Checked, chkMaximizer4.Checked, CShort(txtGrado3.Text * 10), CShort(txtGrado4.Text * 10), Simultaneas, chkPayOffDominant2.Checked, -1)
            DecisionC = SeleccionarUnEquilibrio(False, 2)
            lblEquilibrios2.Text = CStr(Equilibrio(0).F)
            ChapuzaBlanquear(DataGridView3)
            PintarPosiblesEquilibrios(DataGridView3)
            If chkMaximizer3.Checked = False Then PintarFinesDeont(0, 1, txtFx3.Text, CType(txtGrado3.Text, Single), 0, DataGridView3)
            If chkMaximizer4.Checked = False Then PintarFinesDeont(0, 2, txtFx4.Text, CType(txtGrado4.Text, Single), 0, DataGridView3)
        End If
        'Luego las simultaneas
        If Simultaneas = 2 Then
            'J1 no simultaneo
            BuscarEquilibrios(0, txtFx1.Text, txtFx2.Text, chkMaximizer1.Checked, chkMaximizer2.Checked, CShort(txtGrado1.Text * 10), CShort(txtGrado2.Text * 10), Simultaneas, chkPayOffDominant1.Checked, DecisionC)
            DecisionF = SeleccionarUnEquilibrio(False, 1)
            lblEquilibrios1.Text = CStr(Equilibrio(0).F)
            ChapuzaBlanquear(DataGridView2)
            PintarPosiblesEquilibrios(DataGridView2)
            If chkMaximizer1.Checked = False Then PintarFinesDeont(0, 1, txtFx1.Text, CType(txtGrado1.Text, Single), 0, DataGridView2)
            If chkMaximizer2.Checked = False Then PintarFinesDeont(0, 2, txtFx2.Text, CType(txtGrado2.Text, Single), Simultaneas, DataGridView2)
        End If
        ChapuzaBlanquear(DataGridView1)
        ' The row player's payoff cell is DecisionC*2 and the column player's is the next cell.
        ' For example, DecisionF=2 and DecisionC=3 colour cells 6 and 7 of row 2.
        DataGridView1.Rows(DecisionF).Cells(DecisionC * 2).Style.BackColor = Color.Green
        DataGridView1.Rows(DecisionF).Cells(DecisionC * 2 + 1).Style.BackColor = Color.Red
        ' Column 10 holds each row's aim value and the odd cells of row 5 hold each column's aim
        ' value, both matching the layout set up in FormatearTablas.
        For f = 0 To Juego(0).Filas
            DataGridView2.Rows(f).Cells(10).Value = PagoJ1aim(0, f, txtFx1.Text)
            DataGridView3.Rows(f).Cells(10).Value = PagoJ1aim(0, f, txtFx3.Text)
        Next
        For c = 0 To Juego(0).Columnas
            DataGridView2.Rows(5).Cells(c * 2 + 1).Value = PagoJ2aim(0, c, txtFx2.Text)
            DataGridView3.Rows(5).Cells(c * 2 + 1).Value = PagoJ2aim(0, c, txtFx4.Text)
        Next
        PintarEvaluacion()
    End Sub

    ''' <summary>
    ''' Scores the cell chosen by PintarEquilibrios for each player using functions 5 and 6, and
    ''' shows the cell on table 4.
    ''' </summary>
    Sub PintarEvaluacion()
        Dim Columna As Byte = DecisionC, Fila As Byte = DecisionF
        Dim ValorF As Single, ValorC As Single
        Dim MaxJ1 As Boolean = True
        Dim MaxJ2 As Boolean = True
        lblValoracionF.ForeColor = Color.Black
        lblValoracionC.ForeColor = Color.Black
        ' A fresh search can replace the chosen cell only when the first-move option is enabled
        ' and checked and function 5 maximises. In mode 1 the row is kept and the column is taken
        ' from the first equilibrium; in mode 2 it is the other way round.
        If chkEvalPrimerMov.Enabled = True And chkEvalPrimerMov.Checked = True And chkMaximizer5.Checked = True Then
            If RadioButton4.Checked = True Then
                'Op 1) El Jugador que mueve primero es el Column
                BuscarEquilibrios(0, txtFx5.Text, txtFx6.Text, chkMaximizer5.Checked, chkMaximizer6.Checked, CShort(txtGrado5.Text * 10), CShort(txtGrado6.Text * 10), 1, True, Fila)
                Columna = CByte(Equilibrio(1).C)
                MaxJ1 = False
                lblValoracionC.ForeColor = Color.Gray
            ElseIf RadioButton5.Checked = True Then
                'Op 2) El Jugador que mueve primero es el Fila
                BuscarEquilibrios(0, txtFx5.Text, txtFx6.Text, chkMaximizer5.Checked, chkMaximizer6.Checked, CShort(txtGrado5.Text * 10), CShort(txtGrado6.Text * 10), 2, True, Columna)
                Fila = CByte(Equilibrio(1).F)
                MaxJ2 = False
                lblValoracionF.ForeColor = Color.Gray
            End If
        End If
        ChapuzaBlanquear(DataGridView4)
        ' Strong colours mark a maximising function 5; the pale ones match the deontic colours.
        If chkMaximizer5.Checked = True Then
            DataGridView4.Rows(Fila).Cells(Columna * 2).Style.BackColor = Color.Green
            DataGridView4.Rows(Fila).Cells(Columna * 2 + 1).Style.BackColor = Color.Red
        Else
            DataGridView4.Rows(Fila).Cells(Columna * 2).Style.BackColor = Color.LightGreen
            DataGridView4.Rows(Fila).Cells(Columna * 2 + 1).Style.BackColor = Color.Salmon
        End If
        ' In Visual Basic CInt(True) is -1, so negating it and masking with 1 turns a checked box
        ' into 1 and an unchecked box into 0.
        Dim max1 As Byte = CByte(-CInt(chkMaximizer5.Checked) And 1)
        If MaxJ1 = True Then
            ValorF = Valorar(0, 1, Fila, Columna, CShort(txtFx5.Text), max1)
        Else
            ' When the column was picked by the fresh search, the row player is valued with -1 in
            ' place of a column.
            ValorF = Valorar(0, 1, Fila, -1, CShort(txtFx5.Text), max1)
        End If
        Dim max2 As Byte = CByte(-CInt(chkMaximizer6.Checked) And 1)
        If MaxJ2 = True Then
            ValorC = Valorar(0, 2, Fila, Columna, CShort(txtFx6.Text), max2)
        Else
            ValorC = Valorar(0, 2, -1, Columna, CShort(txtFx6.Text), max2)
        End If
        lblValoracionF.Text = "Valuation Rows: " & ValorF
        lblValoracionC.Text = "Valuation Cols: " & ValorC

        For f = 0 To Juego(0).Filas
            DataGridView4.Rows(f).Cells(10).Value = PagoJ1aim(0, f, txtFx5.Text)
        Next
        For c = 0 To Juego(0).Columnas
            DataGridView4.Rows(5).Cells(c * 2 + 1).Value = PagoJ2aim(0, c, txtFx6.Text)
        Next
    End Sub

    ''' <summary>
    ''' Paints every equilibrium listed in Equilibrio, from entry 1 up to the count kept in entry 0.
    ''' When the count is zero, nothing is painted.
    ''' </summary>
    Private Sub PintarPosiblesEquilibrios(ByVal Tabla As DataGridView)
        Dim r As Byte, c As Byte
        For i = 1 To Equilibrio(0).F
            r = CByte(Equilibrio(i).F)
            c = CByte(Equilibrio(i).C)
            Tabla.Item(c * 2, r).Style.BackColor = Color.Green
            Tabla.Item(c * 2 + 1, r).Style.BackColor = Color.Red
        Next
    End Sub

    ''' <summary>
    ''' Fills the whole row or column of each target strategy: light green on the row player's
    ''' cells, salmon on the column player's cells. The Imperativo value is scaled by ten, the same
    ''' as the grades.
    ''' </summary>
    Private Sub PintarFinesDeont(ByVal j As Byte, ByVal Jugador As Byte, ByVal Fx As Integer, ByVal Imperativo As Single, ByVal Simultaneas As Byte, ByVal Tabla As DataGridView)
        Dim c As Byte, f As Byte
        Dim Num As Single = 2
        If Jugador = 1 Then
            ' Here the result is a bit mask with bit f set for each target row. For example, a
            ' mask of 5 paints rows 0 and 2.
            If chkSoloPrimeraDeon.Checked = False Then
                For f = 0 To Juego(j).Filas
                    If (EquilDeontJ1(j, Fx, CInt(Imperativo * 10)) And CLng(Pow(2, f))) <> 0 Then
                        For c = 0 To Juego(j).Columnas
                            Tabla.Item(c * 2, f).Style.BackColor = Color.LightGreen
                        Next
                    End If
                Next
            Else
                ' With only the first target wanted, the result is used directly as the row index.
                f = EquilDeontJ1(j, Fx, CInt(Imperativo * 10))
                For c = 0 To Juego(j).Columnas
                    Tabla.Item(c * 2, f).Style.BackColor = Color.LightGreen
                Next
            End If
        ElseIf Jugador = 2 Then
            If chkSoloPrimeraDeon.Checked = False Then
                For c = 0 To Juego(j).Columnas
                    ' Same as above, but bit c stands for game column c.
                    If (EquilDeontJ2(j, Fx, CInt(Imperativo * 10)) And CLng(Pow(2, c))) <> 0 Then
                        For f = 0 To Juego(j).Filas
                            Tabla.Item(c * 2 + 1, f).Style.BackColor = Color.Salmon
                        Next
                    End If
                Next
            Else
                c = EquilDeontJ2(j, Fx, CInt(Imperativo * 10))
                For f = 0 To Juego(j).Filas
                    Tabla.Item(c * 2 + 1, f).Style.BackColor = Color.Salmon
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clamps the entry to 0–10 and rounds it to two places. The value is then stored as the payoff
    ''' of the player that owns the cell; for example, grid column 7 is player 2, game column 3.
    ''' Derived functions are recomputed before the tables are repainted, because the repaint reads
    ''' them.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        Dim F As Byte = CByte(e.RowIndex)
        Dim C As Byte = CByte(e.ColumnIndex)
        If DataGridView1.Item(C, F).Value > 10 Then DataGridView1.Item(C, F).Value = 10
        If DataGridView1.Item(C, F).Value < 0 Then DataGridView1.Item(C, F).Value = 0
        Dim val As Single = CType(DataGridView1.Item(C, F).Value, Single)
        DataGridView1.Item(C, F).Value = Round(val, 2)

        If C Mod 2 = 0 Then
            PagoJ1(0, F, C \ 2, 0, 0) = CType(DataGridView1.Item(C, F).Value, Single)
        Else
            PagoJ2(0, F, (C - 1) \ 2, 0, 0) = CType(DataGridView1.Item(C, F).Value, Single)
        End If
        TodasLasFunciones(0)
        ActualizarTodasMatrices()
        PintarEquilibrios()
    End Sub

    ''' <summary>
    ''' Fills all 5×5 cells with whole numbers from 0 to 10, since Rnd is below 1. It then stores
    ''' them and recomputes in the same order as after an edit.
    ''' </summary>
    Private Sub GenerarJuegoBoleo()
        Dim f, c As Byte
        'Generar un juego al boleo:
        For f = 0 To 4
            For c = 0 To 4
                DataGridView1.Item(c * 2, f).Value = Int(Rnd() * 11)
                DataGridView1.Item(c * 2 + 1, f).Value = Int(Rnd() * 11)
                PagoJ1(0, f, c, 0, 0) = CType(DataGridView1.Item(c * 2, f).Value, Single)
                PagoJ2(0, f, c, 0, 0) = CType(DataGridView1.Item(c * 2 + 1, f).Value, Single)
            Next
        Next
        TodasLasFunciones(0)
        ActualizarTodasMatrices()
        PintarEquilibrios()
    End Sub

    Private Sub DataGridView1_Leave(ByVal sender As DataGridView, ByVal e As System.EventArgs) Handles DataGridView1.Leave
    End Sub

    Private Sub DataGridView1_LostFocus(ByVal sender As DataGridView, ByVal e As System.EventArgs) Handles DataGridView1.LostFocus
        DataGridView1.ClearSelection()
    End Sub
    Private Sub DataGridView1_GotFocus(ByVal sender As DataGridView, ByVal e As System.EventArgs) Handles DataGridView1.GotFocus
    End Sub

    Private Sub DataGridView1_CellLeave(ByVal sender As DataGridView, ByVal e As System.EventArgs) Handles DataGridView1.CellLeave
        Dim f As Byte = CByte(DataGridView1.CurrentCell.RowIndex)
        Dim c As Byte = CByte(DataGridView1.CurrentCell.ColumnIndex)
        lblDebug.Text = CStr(f) & " - " & CStr(c)
    End Sub

    Private Sub cmdAsignarJuego_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAsignarJuego.Click
        AsignarJuego()
    End Sub

    ''' <summary>
    ''' Copies game 0's payoffs, size and mode into the slot chosen on the scroll bar, then rebuilds
    ''' that slot's functions. Stop halts in the debugger when no mode button is checked.
    ''' </summary>
    Private Sub AsignarJuego()
        Dim Gam As Byte = CByte(hsbAsignarJuego.Value)

        'Para cada pago, el interno debe apuntar al de afuera
        For F = 0 To 4
            For C = 0 To 4
                PagoJ1(Gam, F, C, 0, 0) = PagoJ1(0, F, C, 0, 0)
                PagoJ2(Gam, F, C, 0, 0) = PagoJ2(0, F, C, 0, 0)
            Next
        Next
        Juego(Gam).Filas = Juego(0).Filas
        Juego(Gam).Columnas = Juego(0).Columnas
        If RadioButton3.Checked = True Then
            Juego(Gam).Simultaneo = 0
        ElseIf RadioButton4.Checked = True Then
            Juego(Gam).Simultaneo = 1
        ElseIf RadioButton5.Checked = True Then
            Juego(Gam).Simultaneo = 2
        Else
            Stop
        End If
        'Actualizo las matrices detrás (las de arriba, que serán iguales en el resto de juegos):
        TodasLasFunciones(Gam)
    End Sub

    ''' <summary>
    ''' Looks up DataGridView1 to DataGridView4 by name in the form's own Controls collection. Each
    ''' grid gets eleven columns, paired with a divider after every pair, plus six rows. The last
    ''' column and last row are the shaded margins.
    ''' </summary>
    Private Sub FormatearTablas()
        Dim DataGridNx As DataGridView
        For gam As Byte = 1 To 4
            DataGridNx = CType(Me.Controls("DataGridView" & CStr(gam)), DataGridView)
            Rutinas_Inicio.EnableDoubleBuffered(DataGridNx)

            With DataGridNx
                .ColumnCount = 11
                .RowCount = 6
                .ClearSelection()
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                For c = 0 To 8 Step 2
                    .Columns(c).Width = 34
                    .Columns(c + 1).Width = 36
                    .Columns(c + 1).DividerWidth = 2
                    .Columns(c).Frozen = True
                    .Columns(c + 1).Frozen = True
                Next
                .Columns(10).Width = 34
                .Columns(10).DefaultCellStyle.BackColor = Color.AntiqueWhite
                For f As Byte = 0 To 4
                    .Rows(f).Height = 22
                    .Rows(f).DividerHeight = 2
                    .Rows(f).Frozen = True
                Next
                .Rows(5).Height = 22
                .Rows(5).DefaultCellStyle.BackColor = Color.AntiqueWhite
            End With
        Next

        ' The game grid is edited directly, so its margin column and row are hidden.
        DataGridView1.Columns.Item(10).Visible = False
        DataGridView1.Rows.Item(5).Visible = False
    End Sub

    ''' <summary>
    ''' Only the 5×10 game cells are reset, so the margin values and the shading of the margins stay
    ''' as they are.
    ''' </summary>
    Public Sub ChapuzaBlanquear(ByVal Tabla As DataGridView)
        For f As Byte = 0 To 4
            For c As Byte = 0 To 9
                Tabla.Item(c, f).Style.BackColor = Color.White
            Next
        Next
        ' Mono does not repaint every cell whose colour changes, so the whole table is repainted.
        Tabla.Invalidate()
    End Sub

    Private Sub txtFx5_TextChanged(ByVal sender As TextBox, ByVal e As System.EventArgs) Handles txtFx5.TextChanged
        ComprobarFxControl()
    End Sub

    Private Sub chkMaximizer5_Click(ByVal sender As CheckBox, ByVal e As System.EventArgs) Handles chkMaximizer5.Click
        ComprobarFxControl()
    End Sub

    ''' <summary>
    ''' Shows whether the function in the fifth box is the one the user stored.
    ''' </summary>
    Private Sub ComprobarFxControl()
        ' An empty box, or one with text that is no number, returns early so that CDbl is never
        ' given it.
        If Not IsNumeric(txtFx5.Text) Then Exit Sub
        Label10.Text = "Some player's evaluation"
        Label10.ForeColor = Color.Black
        If CDbl(txtFx5.Text) = FxControl Then
            Label10.Text = "User's evaluation"
            Label10.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Loads the stored function, grade and maximise flag into both evaluation boxes, then
    ''' rescores.
    ''' </summary>
    Private Sub cmdReadFxControl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadFxControl.Click
        txtFx5.Text = CStr(FxControl)
        Fx_Controles(txtFx5)
        txtFx6.Text = CStr(FxControl)
        Fx_Controles(txtFx6)
        If MaxControl = 1 Then
            Grado_y_Max(txtGrado5, CByte(GradoControl * 10), True)
            Grado_y_Max(txtGrado6, CByte(GradoControl * 10), True)
        Else
            Grado_y_Max(txtGrado5, CByte(GradoControl * 10), False)
            Grado_y_Max(txtGrado6, CByte(GradoControl * 10), False)
        End If
        PintarEvaluacion()
    End Sub

    ''' <summary>
    ''' Stores the function, the flag as 0 or 1, and the grade scaled by ten. It then pushes them to
    ''' Mundo_2 and has that form reevaluate.
    ''' </summary>
    Private Sub cmdWriteFxControl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWriteFxControl.Click
        ' Text that is no Fx from 1 to 462, which leaving the box marks red, is not written.
        If Not IsNumeric(txtFx5.Text) OrElse txtFx5.Text < 1 OrElse txtFx5.Text > 462 Then Exit Sub
        FxControl = CShort(txtFx5.Text)
        MaxControl = CByte(-CInt(chkMaximizer5.Checked) And 1)
        GradoControl = CShort(txtGrado5.Text * 10)
        Label10.Text = "User's evaluation"
        Label10.ForeColor = Color.Red
        FxControl_al_mundo()
        Mundo_2.Reevaluacion()
    End Sub

    Public Sub FxControl_al_mundo()
        Dim Max1 As Boolean = CBool(MaxControl)
        Dim Grado1 As Byte = CByte(GradoControl * 10)
        Grado_y_Max(Mundo_2.txtGrado1, Grado1, Max1)
        Mundo_2.txtFx1.Text = CStr(FxControl)
        Fx_Controles(Mundo_2.txtFx1)
    End Sub

    Private Sub chkLinkedGame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLinkedGame.Click
    End Sub

    Private Sub cmdSaveGames_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveGames.Click
        GuardarJuegos()
    End Sub

    ''' <summary>
    ''' After loading, the functions of slots 0 to 10 are rebuilt. Cell (1,1) of DataGridView0 is
    ''' then selected and its click handler called directly, so the display shows that cell.
    ''' </summary>
    Private Sub cmdLoadGames_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoadGames.Click
        CargarJuegos()
        For Gam As Byte = 0 To 10
            TodasLasFunciones(Gam)
        Next
        DataGridView0.CurrentCell = DataGridView0.Item(1, 1)
        DataGridView0_CellClick(DataGridView0, New System.Windows.Forms.DataGridViewCellEventArgs(1, 1))
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        TestListas()
    End Sub
End Class
