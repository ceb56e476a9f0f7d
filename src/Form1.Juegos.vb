' Drives the game-selection and payoff-display side of the main form: eleven Game slots are built
' and listed in DataGridView0, and slot 0 holds the game whose payoffs are shown in the four
' payoff grids. Clicking or keying to a listed row copies that game's base payoffs and attributes
' into slot 0. Changes to dimensions, function boxes, radio buttons or option checkboxes then
' follow the same chain: Rutinas_Inicio.TodasLasFunciones(0), then ActualizarTodasMatrices, then
' PintarEquilibrios. The payoff arrays are indexed by game, row, column, function number and rule,
' and they are sized once in Form1_Load before anything reads them.
Imports System.Math
Imports System.Drawing.SystemIcons
Imports System.Drawing.Bitmap
Imports System.Media

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Carga de Módulos, Opciones y Seteos"

#Region "Off / On - Chequeo de Seguridad de Tipos - Memorización - etc - Asignaciones"

    ''' <summary>
    ''' Set only by RadioButtonClick, and true only while RadioButton3 is the active mode with
    ''' chkTransparencia checked; CopiarTransparencias reads it to copy both function blocks at
    ''' once.
    ''' </summary>
    Private Transparencia As Boolean

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' DoubleBuffered is a protected Form property, so it is set through reflection with
        ' NonPublic binding to cut flicker while the grids repaint.
        Me.GetType.InvokeMember("DoubleBuffered", _
            Reflection.BindingFlags.NonPublic _
            Or Reflection.BindingFlags.Instance _
            Or Reflection.BindingFlags.SetProperty, _
            Nothing, Me, New Object() {True})

        Rutinas_Inicio.EnableDoubleBuffered(DataGridView0)
        FormatearTablas()
        ' Payoff storage is indexed by game 0–10, row strategy 0–4, column strategy 0–4, function
        ' 0–462 and rule 0–1; LlenarMatriz reads the rule index from the RadioButton2 state.
        ReDim PagoJ1(10, 4, 4, 462, 1)
        ReDim PagoJ2(10, 4, 4, 462, 1)
        ReDim Fx_to_EgoAlter(462, 1)    'Primer indice es para la Fx del Controlador, segundo p/Ego y Alter
        ReDim PagoJ3(10, 4, 4, 462)
        ReDim PosibleEqJ1(10, 4, 4, 462)
        ReDim PosibleEqJ2(10, 4, 4, 462)
        ReDim PagoJ1aim(10, 4, 462)
        ReDim PagoJ2aim(10, 4, 462)

        Dim g As Byte
        For g = 0 To 10
            ' Every slot needs a Game instance before JuegosBasicos and the loops below read its
            ' fields.
            Juego(g) = New Game
        Next

        Rutinas_Inicio.JuegosBasicos()
        For g = 0 To 10
            ' Intermediate payoffs must be filled before TodasLasFunciones, which derives the
            ' per-function tables from the base payoffs of that game.
            If Juego(g).Intermedios Then PagosIntermedios(g, Juego(g).Filas, Juego(g).Columnas)
            Rutinas_Inicio.TodasLasFunciones(g)
        Next

        DataGridView0.Width = 328 + SystemInformation.VerticalScrollBarWidth
        DataGridView0.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        For g = 0 To 10
            DataGridView0.Rows.Add(g, Juego(g).Nombre, Juego(g).Individuos, Juego(g).Simultaneo, _
                Juego(g).A_igual_B, Juego(g).A_diferente_B)
            DataGridView0.Rows(g).Cells(1).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Next
        ' Mono does not apply AutoSizeRowsMode to added rows, and text taller than a row is not drawn.
        DataGridView0.AutoResizeRows()

        RebuscarControles(Me)

        ' Only radio buttons directly inside a top-level GroupBox are wired to the shared
        ' RadioButtonClick handler; buttons nested deeper are not reached.
        For Each Box0 As Control In Me.Controls
            If TypeOf (Box0) Is GroupBox Then
                For Each Radio0 As Control In Box0.Controls
                    If TypeOf (Radio0) Is RadioButton Then
                        AddHandler Radio0.Click, AddressOf RadioButtonClick
                    End If
                Next
            End If
        Next

        LlenarMatriz(0, 1, 0, 1)
        LlenarMatriz(0, 2, 0, 1)
        Dim Fx As Byte, Box As TextBox
        ' Gives all six function boxes the same starting value and lets Fx_Controles sync each
        ' box's related controls before the read button is clicked.
        For Fx = 1 To 6
            Box = CType(Me.Controls("txtFx" & CStr(Fx)), TextBox)
            Box.Text = "231"
            Fx_Controles(Box)
        Next Fx

        cmdReadFxControl.PerformClick()

        vsbFilas.Value = Juego(0).Filas
        hsbColumnas.Value = Juego(0).Columnas
        AjustarDimensiones()
        ' Row 0 is slot 0, the copy being edited, so it is hidden from the list and only its cell
        ' values are kept in sync.
        DataGridView0.Rows(0).Visible = False
        DataGridView0.Rows(0).DefaultCellStyle.Font = MiBold8
        lblJuego0.Text = Juego(0).Nombre
        lblJuego0_2.Text = Juego(0).Nombre

        Dim Tips0 As New ToolTip
        Tips0.AutoPopDelay = 20000
        Tips0.InitialDelay = 500
        Tips0.ReshowDelay = 500
        Tips0.ShowAlways = True

        Tips0.SetToolTip(hsbAtributosJuego, "Order values:" & Environment.NewLine & _
        "0 - Simultaneous" & Environment.NewLine & _
        "1 - Row moves first" & Environment.NewLine & _
        "2 - Column moves first" & Environment.NewLine & _
        Environment.NewLine & _
        "A and B values:" & Environment.NewLine & _
        "0 - P1 chooses row [default]" & Environment.NewLine & _
        "1 - P2 chooses row" & Environment.NewLine & _
        "2 - Randomly determines who chooses row" & Environment.NewLine & _
        "3 - They don't play" & Environment.NewLine & _
        "4 - Higher class chooses row (only if A <> B)" & Environment.NewLine & _
        "5 - Lower class chooses row (only if A <> B)")

        ' Caste colours are indexed 0 to 11.
        GenoType.ColorCasta(0) = Color.FromArgb(0, 0, 0)
        GenoType.ColorCasta(1) = Color.FromArgb(255, 0, 0)
        GenoType.ColorCasta(2) = Color.FromArgb(0, 255, 0)
        GenoType.ColorCasta(3) = Color.FromArgb(0, 0, 255)
        GenoType.ColorCasta(4) = Color.FromArgb(255, 255, 0)
        GenoType.ColorCasta(5) = Color.FromArgb(0, 255, 255)
        GenoType.ColorCasta(6) = Color.FromArgb(255, 0, 255)
        GenoType.ColorCasta(7) = Color.FromArgb(255, 128, 0)
        GenoType.ColorCasta(8) = Color.FromArgb(0, 255, 128)
        GenoType.ColorCasta(9) = Color.FromArgb(128, 0, 255)
        GenoType.ColorCasta(10) = Color.FromArgb(255, 0, 128)
        GenoType.ColorCasta(11) = Color.FromArgb(255, 255, 255)

        cmdAsignarJuego.Text = "<- assign to # 1"
        ' Starts the selection on game 1 so that the assign button label and the selection match.
        DataGridView0.CurrentCell = DataGridView0.Item(1, 1)

        Margenes_Genes_22_9.MargenesIniciales()
        Rutinas_Inicio.NombrarGenes()
    End Sub

    Private Sub hsbAsignarJuego_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsbAsignarJuego.Scroll
        cmdAsignarJuego.Text = "<- assign to # " & hsbAsignarJuego.Value
    End Sub

    Private Sub hsbAtributosJuego_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsbAtributosJuego.Scroll
        ' Because of precedence this reads as (e.Type = EndScroll) = False, so the value is
        ' applied only when the drag ends, not on every step.
        If e.Type = ScrollEventType.EndScroll = False Then Exit Sub
        Dim Celda As DataGridViewCell = DataGridView0.CurrentCell
        If Celda Is Nothing Then Exit Sub
        Dim Col As Byte = CByte(Celda.ColumnIndex)
        ' Columns 0–2 are number, name and participation, which are not edited from this scroll
        ' bar.
        If Col < 3 Then Exit Sub
        Dim Row As Byte = CByte(Celda.RowIndex)

        DataGridView0.Item(Col, Row).Value = e.NewValue
        ' The new value goes to both the selected game and slot 0, so the displayed game follows
        ' the edit even when another row is selected.
        DataGridView0.Item(Col, 0).Value = e.NewValue
        If Col = 3 Then
            Juego(Row).Simultaneo = CByte(e.NewValue)
            Juego(0).Simultaneo = CByte(e.NewValue)
            Dim Simult As Byte = Juego(Row).Simultaneo
            ' Order 3 has no radio button of its own and shows as simultaneous; 0, 1 and 2 map to
            ' RadioButton3, 4 and 5.
            If Simult = 3 Then Simult = 0
            Dim Radio0 As RadioButton = _
                CType(GroupBox2.Controls("RadioButton" & CStr(Simult + 3)), RadioButton)
            Radio0.Checked = True
            ' PerformClick runs RadioButtonClick, which re-enables the function blocks and
            ' repaints the equilibria for the new order.
            Radio0.PerformClick()
        ElseIf Col = 4 Then
            Juego(Row).A_igual_B = CByte(e.NewValue)
            Juego(0).A_igual_B = CByte(e.NewValue)
        ElseIf Col = 5 Then
            Juego(Row).A_diferente_B = CByte(e.NewValue)
            Juego(0).A_diferente_B = CByte(e.NewValue)
        End If
    End Sub

#End Region

#End Region

#Region "Tooltips y Eventos de Datos de 2 Juegos y 2 Escenarios"

    Private Sub chkParticipa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkParticipa.Click
        Participaciones(DataGridView0, Juego, 2, 1, 10, 0)
    End Sub

    Private Sub DataGridView0_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView0.CellEndEdit
        Dim Row As Byte = CByte(e.RowIndex), Col As Byte = CByte(e.ColumnIndex)

        If Col = 1 Then
            Juego(Row).Nombre = CStr(DataGridView0.Item(Col, Row).Value)
            Juego(0).Nombre = CStr(DataGridView0.Item(Col, Row).Value)
            lblJuego0.Text = CStr(DataGridView0.Item(Col, Row).Value)
            lblJuego0_2.Text = CStr(DataGridView0.Item(Col, Row).Value)
        ElseIf Col <> 2 Or Row = 0 Then
            Exit Sub
        Else
            ParticipacionesCellEndEdit(DataGridView0, Juego, 2, Row, 1, 10, 0)
        End If
    End Sub

    Private Sub DataGridView0_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView0.KeyUp
        ' Arrow-key moves are replayed as a click on the new current cell so the scroll bars,
        ' labels and assignment follow the keyboard; CellClick ignores the sender.
        Dim e0 As New DataGridViewCellEventArgs(DataGridView0.CurrentCell.ColumnIndex, _
                                        DataGridView0.CurrentCell.RowIndex)

        DataGridView0_CellClick(DataGridView1, e0)
    End Sub

    Sub DataGridView0_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView0.CellClick
        Dim RowAsignar As Integer = e.RowIndex, ColAsignar As Byte = CByte(e.ColumnIndex)
        ' A row index of -1 is the header row.
        If RowAsignar = -1 Then Exit Sub
        cmdAsignarJuego.Text = "<- assign to # " & RowAsignar
        hsbAsignarJuego.Value = RowAsignar
        If ColAsignar = 2 Then
            chkParticipa.Checked = CBool(DataGridView0.Item(ColAsignar, RowAsignar).Value)
        ElseIf ColAsignar > 2 Then
            If ColAsignar = 3 Then
                ' The maximum is set before the value so the cell value stays in range: order 0–2,
                ' A=B 0–3, A≠B 0–5, as in the tooltip.
                hsbAtributosJuego.Maximum = 2
            ElseIf ColAsignar = 4 Then
                hsbAtributosJuego.Maximum = 3
            ElseIf ColAsignar = 5 Then
                hsbAtributosJuego.Maximum = 5
            End If
            hsbAtributosJuego.Value = CInt(DataGridView0.Rows(RowAsignar).Cells(ColAsignar).Value)
        ElseIf ColAsignar <> 1 Then
            Exit Sub
        Else
            'Asignacion del juego j (=RowAsignar) en juego 0
            Dim j As Byte, i As Byte
            Dim Simult As Byte, Radio0 As RadioButton

            ' Only the base slice (function 0, rule 0) is copied; the other slices of slot 0 are
            ' rebuilt by TodasLasFunciones inside AjustarDimensiones.
            For j = 0 To 4
                For i = 0 To 4
                    PagoJ1(0, j, i, 0, 0) = PagoJ1(RowAsignar, j, i, 0, 0)
                    PagoJ2(0, j, i, 0, 0) = PagoJ2(RowAsignar, j, i, 0, 0)
                Next i
            Next j

            Juego(0).Nombre = Juego(RowAsignar).Nombre
            lblJuego0.Text = Juego(RowAsignar).Nombre
            lblJuego0_2.Text = Juego(RowAsignar).Nombre

            Juego(0).Individuos = Juego(RowAsignar).Individuos
            DataGridView0.Item(2, 0).Value = Juego(RowAsignar).Individuos

            Juego(0).Simultaneo = Juego(RowAsignar).Simultaneo
            DataGridView0.Item(3, 0).Value = Juego(RowAsignar).Simultaneo
            Simult = Juego(RowAsignar).Simultaneo
            If Simult = 3 Then Simult = 0
            Radio0 = CType(GroupBox2.Controls("RadioButton" & CStr(Simult + 3)), RadioButton)
            Radio0.Checked = True
            Radio0.PerformClick()

            Juego(0).A_igual_B = Juego(RowAsignar).A_igual_B
            DataGridView0.Item(4, 0).Value = Juego(RowAsignar).A_igual_B

            Juego(0).A_diferente_B = Juego(RowAsignar).A_diferente_B
            DataGridView0.Item(5, 0).Value = Juego(RowAsignar).A_diferente_B

            Juego(0).Filas = Juego(RowAsignar).Filas
            Juego(0).Columnas = Juego(RowAsignar).Columnas
            Juego(0).Intermedios = Juego(RowAsignar).Intermedios

            ' Grid 1 shows the base payoffs of slot 0 after the copy.
            LlenarMatriz(0, 1, 0, 1)
            LlenarMatriz(0, 2, 0, 1)

            vsbFilas.Value = Juego(0).Filas
            hsbColumnas.Value = Juego(0).Columnas
            ' Updating the scroll bars and calling AjustarDimensiones shows the copied size and
            ' recomputes all derived tables for slot 0.
            AjustarDimensiones()
        End If
    End Sub

    Sub CopiarTransparencias()
        ' With the row-first mode (RadioButton4) or transparency, block 3 mirrors block 1; with
        ' column-first (RadioButton5) or transparency, block 2 mirrors block 4. Block 6 always
        ' mirrors block 5.
        If RadioButton4.Checked Or Transparencia Then
            chkMaximizer3.Checked = chkMaximizer1.Checked
            hsbGrado3.Value = hsbGrado1.Value
            txtGrado3.Text = txtGrado1.Text
            txtFx3.Text = txtFx1.Text
            ' Fx_Controles is called after the text is copied so the controls tied to that box see
            ' the new function.
            Fx_Controles(txtFx3)
        End If

        If RadioButton5.Checked Or Transparencia Then
            chkMaximizer2.Checked = chkMaximizer4.Checked
            hsbGrado2.Value = hsbGrado4.Value
            txtGrado2.Text = txtGrado4.Text
            txtFx2.Text = txtFx4.Text
            Fx_Controles(txtFx2)
        End If

        chkMaximizer6.Checked = chkMaximizer5.Checked
        hsbGrado6.Value = hsbGrado5.Value
        txtGrado6.Text = txtGrado5.Text
        txtFx6.Text = txtFx5.Text
        Fx_Controles(txtFx6)
    End Sub

#End Region

    Private Sub PagosIntermedios(ByVal Juego As Byte, ByVal MaxF As Byte, ByVal MaxC As Byte)
        ' Corner payoffs are read before the loop because the loop overwrites every cell, the
        ' corners included.
        Dim F As Byte, C As Byte, p1_00 As Single = PagoJ1(Juego, 0, 0, 0, 0), p2_00 As Single = PagoJ2(Juego, 0, 0, 0, 0)
        Dim p1_0C As Single = PagoJ1(Juego, 0, MaxC, 0, 0), p2_0C As Single = PagoJ2(Juego, 0, MaxC, 0, 0)
        Dim p1_F0 As Single = PagoJ1(Juego, MaxF, 0, 0, 0), p2_F0 As Single = PagoJ2(Juego, MaxF, 0, 0, 0)
        Dim p1_FC As Single = PagoJ1(Juego, MaxF, MaxC, 0, 0), p2_FC As Single = PagoJ2(Juego, MaxF, MaxC, 0, 0)
        Dim wf As Single, wc As Single
        For F = 0 To MaxF
            ' The weights run from 1 at index 0 to 0 at the last index; with MaxF = 2 and F = 1,
            ' wf = 1 − 1/2 = 0.5, halfway between the first and last rows.
            wf = 1 - F / MaxF
            For C = 0 To MaxC
                wc = 1 - C / MaxC
                PagoJ1(Juego, F, C, 0, 0) = Intermedio(p1_00, p1_0C, p1_F0, p1_FC, wc, wf)
                PagoJ2(Juego, F, C, 0, 0) = Intermedio(p2_00, p2_0C, p2_F0, p2_FC, wc, wf)
            Next C
        Next F
    End Sub

    Private Sub chkTransparencia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTransparencia.Click
        ' Replaying the RadioButton3 click makes RadioButtonClick reread the checkbox and set the
        ' enabled blocks and the copied values again.
        RadioButton3.PerformClick()
    End Sub

    Private Sub chkMaterialCarOrd_Click( _
            ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles chkMaterialCarOrd.Click
        Rutinas_Inicio.TodasLasFunciones(0)
        ActualizarTodasMatrices()
        PintarEquilibrios()
    End Sub

    Private Sub RadioButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The mode number is the last character of the sender's name, so RadioButton3 gives 3.
        Dim Maximizer As Byte = CByte(Val(Strings.Right(sender.Name, 1)))

        'Error
        If Maximizer = 0 Then
            Stop
            Exit Sub
        ElseIf Maximizer < 3 Then
            ' Buttons 1 and 2 only change which rule LlenarMatriz reads, so a table refresh is
            ' enough.
            ActualizarTodasMatrices() : Exit Sub
        End If

        ' Both function blocks are re-enabled first, then the mode decides which block to disable
        ' again.
        EnableDisableFx(Me, 2, True)
        EnableDisableFx(Me, 3, True)
        chkTransparencia.Enabled = False : Transparencia = False

        If Maximizer = 3 Then chkEvalPrimerMov.Enabled = False _
            Else If Maximizer > 3 Then chkEvalPrimerMov.Enabled = True

        ' Both statements after the colon belong to the single-line If, so transparency is read
        ' from the checkbox only in mode 3 and otherwise stays false.
        If Maximizer = 3 Then chkTransparencia.Enabled = True : Transparencia = chkTransparencia.Checked
        If Maximizer = 4 Or Transparencia Then EnableDisableFx(Me, 3, False)
        If Maximizer = 5 Or Transparencia Then EnableDisableFx(Me, 2, False)
        CopiarTransparencias()
        If Maximizer < 3 Then
            Stop : Exit Sub
        ElseIf Maximizer > 2 Then  'los restantes
            PintarEquilibrios()
        End If

    End Sub
    Private Sub ActualizarTodasMatrices()
        ' Player 1 goes to grids 2, 3, 4 with functions from boxes 1, 3, 5 and player 2 with boxes
        ' 2, 4, 6. Each box must hold an integer within the 0–462 function range.
        LlenarMatriz(0, 1, CInt(txtFx1.Text), 2)
        LlenarMatriz(0, 2, CInt(txtFx2.Text), 2)
        LlenarMatriz(0, 1, CInt(txtFx3.Text), 3)
        LlenarMatriz(0, 2, CInt(txtFx4.Text), 3)
        LlenarMatriz(0, 1, CInt(txtFx5.Text), 4)
        LlenarMatriz(0, 2, CInt(txtFx6.Text), 4)
    End Sub


#Region "Pintado de Tablas Jugadores"
    Sub LlenarMatriz(ByVal j As Byte, ByVal Jugador As Byte, ByVal Fx As Integer, ByVal Matriz As Byte)
        Dim Regla As Byte
        ' Grid 1 always shows rule 0, and the derived grids use rule 1 while RadioButton2 is
        ' checked.
        If Matriz > 1 And RadioButton2.Checked Then Regla = 1
        Dim DG0 As DataGridView = _
                CType(Controls("DataGridView" & CStr(Matriz)), DataGridView)  'Matriz
        Dim f0 As Byte, c0 As Byte
        For f0 = 0 To 4
            For c0 = 0 To 4
                If Jugador = 1 Then
                    ' Players share one grid with interleaved columns: column strategy c0 puts
                    ' player 1 in column 2·c0 and player 2 in 2·c0+1, so c0 = 2 uses columns 4 and
                    ' 5.
                    DG0.Item(c0 * 2, f0).Value = PagoJ1(j, f0, c0, Fx, Regla)
                Else
                    DG0.Item(c0 * 2 + 1, f0).Value = PagoJ2(j, f0, c0, Fx, Regla)
                End If
            Next c0
        Next f0
    End Sub
#End Region

#Region "Tablas Intermedias"

    Private Sub cmdIntermedios_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIntermedios.Click
        ' Holding Ctrl cycles the button caption through "=|=", "/" and "\" before recomputing;
        ' without Ctrl the caption stays as it is.
        If My.Computer.Keyboard.CtrlKeyDown Then
            If cmdIntermedios.Text = "=|=" Then
                cmdIntermedios.Text = "/"
            ElseIf cmdIntermedios.Text = "/" Then
                cmdIntermedios.Text = "\"
            Else
                cmdIntermedios.Text = "=|="
            End If
        End If

        ' Rebuilds the base payoffs of slot 0 from its four corners, then refreshes grid 1 and
        ' every derived table.
        PagosIntermedios(0, Juego(0).Filas, Juego(0).Columnas)

        LlenarMatriz(0, 1, 0, 1)
        LlenarMatriz(0, 2, 0, 1)
        Rutinas_Inicio.TodasLasFunciones(0)
        ActualizarTodasMatrices()
        PintarEquilibrios()
    End Sub

#End Region

    Private Sub hsbColumnas_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsbColumnas.Scroll
        If e.Type = ScrollEventType.EndScroll = False Then Exit Sub
        AjustarDimensiones()
    End Sub
    Private Sub vsbFilas_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles vsbFilas.Scroll
        If e.Type = ScrollEventType.EndScroll = False Then Exit Sub
        AjustarDimensiones()
    End Sub
    Private Sub AjustarDimensiones()
        Dim DG0 As DataGridView, c As Byte, f As Byte
        Dim VFilas As Byte = CByte(vsbFilas.Value), HColumnas As Byte = CByte(hsbColumnas.Value)
        ' Scroll bar values are the last strategy index, so a value of 2 shows as 3 strategies.
        lblDimensiones.Text = CStr(VFilas + 1 & " x " & HColumnas + 1)
        Juego(0).Filas = VFilas : Juego(0).Columnas = HColumnas
        For i As Byte = 1 To 4
            DG0 = CType(Controls("DataGridView" & CStr(i)), DataGridView)
            If i = 1 Then
                ' Each column strategy takes a player-1/player-2 column pair 70 pixels wide; grids
                ' 2–4 add 34 pixels of width and 22 of height beyond grid 1.
                DG0.Width = (HColumnas + 1) * 70 + 1
                DG0.Height = (VFilas + 1) * 22 + 1
            Else
                DG0.Width = (HColumnas + 1) * 70 + 1 + 34
                DG0.Height = (VFilas + 1) * 22 + 1 + 22
            End If
            ' Columns 0–3 and rows 0–1 are never hidden, so at least 2 × 2 strategies are shown.
            ' With HColumnas = 2, columns 4–5 are shown and 6–9 hidden; with 1, this loop runs
            ' zero times.
            For c = 4 To CInt(HColumnas * 2 + 1)
                DG0.Columns(c).Visible = True
            Next c
            For c = CInt(HColumnas * 2 + 2) To 9
                DG0.Columns(c).Visible = False
            Next c
            For f = 2 To VFilas
                DG0.Rows(f).Visible = True
            Next f
            For f = CInt(VFilas + 1) To 4
                DG0.Rows(f).Visible = False
            Next f
        Next i

        ' A size change alters which cells count, so the functions, the tables and the equilibrium
        ' colouring are all recomputed.
        Rutinas_Inicio.TodasLasFunciones(0)
        ActualizarTodasMatrices()
        PintarEquilibrios()
    End Sub

    Private Sub cmdWorld_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWorld.Click
        ' Opens the Mundo_2 form through its default instance.
        Mundo_2.Show()
    End Sub

    Private Sub chkPayOffDominant1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPayOffDominant1.Click
        ' The dominance options only change the colouring, so repainting is enough.
        PintarEquilibrios()
    End Sub

    Private Sub chkPayOffDominant2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPayOffDominant2.Click
        PintarEquilibrios()
    End Sub

    Private Sub cmdSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSeleccionar.Click
        PintarEquilibrios()
    End Sub

    Private Sub chkEvalPrimerMov_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEvalPrimerMov.Click
        ' Only the evaluation colouring depends on this option.
        PintarEvaluacion()
    End Sub

End Class
