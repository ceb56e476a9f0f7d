' Wires up and keeps in step groups of numbered Windows Forms controls that edit an Fx value and
' its Ego, Alter and Equity shares, and balances participation percentages in a grid.
' RebuscarControles attaches handlers by name prefix. Each handler then finds its sibling controls
' by adding the same index to fixed name stems, so a group must share one parent and one naming
' scheme. Scroll bars feed their text boxes, the Fx box converts both ways through EgoAlter_to_Fx
' and Fx_to_EgoAlter, and the sign label moves Fx across MaxFx. After a change, the parent's name
' decides what is recomputed: Form1, Mundo_2 or TabPage1, while Form3 gets no refresh.
Imports System.Math

Module Module2
    Public Debug1 As Single

    ''' <summary>
    ''' Record for one Fx setting: the Fx number, its sign text, and the Ego, Alter and Equity
    ''' fractions that a control group displays.
    ''' </summary>
    Public Class ControlesFx
        Public Fx As Int16
        Public Signo As String
        Public Ego As Single
        Public Alter As Single
        Public Equity As Single
    End Class

    ''' <summary>
    ''' Only direct children of Padre are scanned, so controls inside nested containers need their
    ''' own call with that container. A scroll bar qualifies when its name without the final
    ''' character matches a listed stem, e.g. hsbEgo3 gives hsbEgo. Radio buttons get no handler.
    ''' </summary>
    Public Sub RebuscarControles(ByVal Padre As Object)
        Dim NombreLimpio As String

        'Busca los controles
        For Each Campo As Control In Padre.Controls

            If TypeOf Campo Is TextBox Then
                If Left(Campo.Name, 5) = "txtFx" Then
                    AddHandler Campo.Click, AddressOf FxCogeFoco
                    AddHandler Campo.Leave, AddressOf FxPierdeFoco
                End If

            ElseIf TypeOf Campo Is HScrollBar Then
                NombreLimpio = Left(Campo.Name, Len(Campo.Name) - 1)
                Select Case NombreLimpio
                    Case "hsbGrado", "hsbEgo", "hsbAlter", "hsbTrigger", "hsbRacismo", "hsbJugador", "hsbTrembling"
                        Dim Barrita As New HScrollBar
                        Barrita = Campo

                        AddHandler Barrita.Scroll, AddressOf CambioBarraHorizontal
                End Select

            ElseIf TypeOf Campo Is Label Then
                If Left(Campo.Name, 8) = "lblSigno" Then AddHandler Campo.Click, AddressOf ClickEtiqueta

            ElseIf TypeOf Campo Is RadioButton Then
                'pero, ¿no conviene mantener la referencia?

            ElseIf TypeOf Campo Is CheckBox Then
                If Left(Campo.Name, 12) = "chkMaximizer" Then AddHandler Campo.Click, AddressOf chkMaximizerClick
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sets a group's degree controls at once: the text box shows Valor / 100 and the bar holds
    ''' Valor itself, so 75 shows 0.75. The index is the last character of sender's name, and that
    ''' group's maximizer box takes Max.
    ''' </summary>
    Public Sub Grado_y_Max(ByVal sender As TextBox, ByVal Valor As Byte, ByVal Max As Boolean)
        Dim Indice As Byte = Val(Right(sender.Name, 1))
        Dim Barrita As HScrollBar = sender.Parent.Controls("hsbGrado" & Indice)
        Dim Maximizer As CheckBox = sender.Parent.Controls("chkMaximizer" & Indice)

        sender.Text = Valor / 100
        Barrita.Value = Valor
        Maximizer.Checked = Max
    End Sub

    ''' <summary>
    ''' Copies the moved bar into its text box while dragging, but only at EndScroll does it push
    ''' the result to the owning form. The index is the name's last digit, so groups here are
    ''' limited to one-digit indexes. Removing that digit from the name gives the stem that picks
    ''' the branch.
    ''' </summary>
    Public Sub CambioBarraHorizontal(ByVal sender As HScrollBar, ByVal e As ScrollEventArgs)
        Dim Indice As Byte = Val(Right(sender.Name, 1))
        Dim CajaFx As TextBox = sender.Parent.Controls("txtFx" & Indice)
        Dim CajetaEgo As TextBox = sender.Parent.Controls("txtEgo" & Indice)
        Dim CajetaAlter As TextBox = sender.Parent.Controls("txtAlter" & Indice)
        Dim CajetaEquity As TextBox = sender.Parent.Controls("txtEquity" & Indice)
        Dim Signito As Label = sender.Parent.Controls("lblSigno" & Indice)
        Dim Ego As Decimal, Alter As Decimal
        Dim Suplemento As Short

        If Replace(sender.Name, Indice, "") = "hsbTrigger" Then
            Dim CajaTrigger As TextBox = sender.Parent.Controls("txtTrigger" & Indice)
            CajaTrigger.Text = e.NewValue / 100

        ElseIf Replace(sender.Name, Indice, "") = "hsbRacismo" Then
            Dim Cajeta As TextBox = sender.Parent.Controls("txtRacismo" & Indice)
            ' NewValue / 10 − 1, so a bar moved to 15 shows 0.5.
            Cajeta.Text = CStr(e.NewValue / 10 - 1)

        ElseIf Replace(sender.Name, Indice, "") = "hsbGrado" Then
            Dim Cajeta As TextBox = sender.Parent.Controls("txtGrado" & Indice)
            Cajeta.Text = (e.NewValue) / 100

        ElseIf Replace(sender.Name, Indice, "") = "hsbTrembling" Then
            Dim Cajeta As TextBox = sender.Parent.Controls("txtTrembling" & Indice)
            ' Trembling subtracts the group index instead of 1: in group 2 a bar at 25 shows 0.5.
            Cajeta.Text = CStr(e.NewValue / 10 - Indice)

        Else
            ' The moved bar supplies one fraction and the other is read back from its text box.
            ' Equity takes the remainder, e.g. Ego 0.3 and Alter 0.5 leave 0.2.
            If Replace(sender.Name, Indice, "") = "hsbEgo" Then
                Ego = e.NewValue / 100
                Alter = CajetaAlter.Text

            ElseIf Replace(sender.Name, Indice, "") = "hsbAlter" Then
                Alter = e.NewValue / 100
                Ego = CajetaEgo.Text
            End If

            Dim Equity = 1 - Ego - Alter

            CajetaEgo.Text = Ego
            CajetaAlter.Text = Alter
            CajetaEquity.Text = Equity

            ' A sum above 1 leaves the Fx box with its previous text, shown in red, and on Form3
            ' the handler stops here. Otherwise both fractions are scaled to twentieths (0.35
            ' becomes 7) for EgoAlter_to_Fx, and a "-" sign lifts the result by MaxFx.
            If Round(Ego + Alter, 2) > 1 Then
                CajaFx.ForeColor = Color.Red
                If sender.Parent.Name = "Form3" Then Exit Sub
            Else
                If Signito.Text = "-" Then Suplemento = MaxFx
                CajaFx.ForeColor = Color.Black
                CajaFx.Text = EgoAlter_to_Fx(Ego * 20, Alter * 20) + Suplemento
            End If

        End If

        ' Intermediate scroll events stop here, so the form-level update below runs once per drag,
        ' at EndScroll.
        If e.Type <> ScrollEventType.EndScroll Then Exit Sub


        If sender.Parent.Name = "Form1" Then
            ' Maps the group index to LlenarMatriz arguments. Odd indexes give type 1 and even
            ' ones give 2, and (Indice + 3) \ 2 pairs them: groups 1 and 2 go to slot 2, groups 3
            ' and 4 to slot 3, and group 5 to slot 4.
            Dim TipoCjetaFx As Byte = 2 - Indice Mod 2
            Dim IndexFx As Byte = (Indice + 3) \ 2

            Form1.LlenarMatriz(0, TipoCjetaFx, CajaFx.Text, IndexFx)
            Form1.CopiarTransparencias()

            ' Groups 1 to 4 repaint the equilibria; higher groups repaint the evaluation.
            If Indice < 5 Then
                Form1.PintarEquilibrios()
            Else
                Form1.PintarEvaluacion()
            End If


        ElseIf sender.Parent.Name = "Form3" Then


        ElseIf sender.Parent.Name = "Mundo_2" Then
            ' On Mundo_2 only group 1 triggers a re-evaluation.
            If Indice = 1 Then Mundo_2.Reevaluacion()

        ElseIf sender.Parent.Name = "TabPage1" Then
            frmFuncion_Funciones_7.SeleccionaCalculaSegmentos()


        End If

    End Sub

    ''' <summary>
    ''' Spreads the Fx box back into its group. Fx_to_EgoAlter gives Ego with argument 0 and Alter
    ''' with 1, each bar is set to its text times 100, and Equity is the rounded remainder. The
    ''' index is whatever follows "txtFx", so multi-digit names work here. Text boxes are filled
    ''' before bars because the bar values are read back from them. Only Form1 gets its matrix
    ''' updated; repainting is left to the callers.
    ''' </summary>
    Public Sub Fx_Controles(ByVal CajetaFx As TextBox)
        Dim Indice As Byte = Replace(CajetaFx.Name, "txtFx", "")

        Dim Cajita = New Object
        Cajita = CajetaFx.Parent
        Dim CajetaEgo As TextBox = Cajita.Controls("txtEgo" & Indice)
        Dim Barrica_Ego As HScrollBar = Cajita.Controls("hsbEgo" & Indice)
        Dim CajetaAlter As TextBox = Cajita.Controls("txtAlter" & Indice)
        Dim Barrica_Alter As HScrollBar = Cajita.Controls("hsbAlter" & Indice)
        Dim CajetaEquity As TextBox = Cajita.Controls("txtEquity" & Indice)
        Dim Signito As Label = Cajita.Controls("lblSigno" & Indice)

        CajetaEgo.Text = Fx_to_EgoAlter(CajetaFx.Text, 0)
        Barrica_Ego.Value = CajetaEgo.Text * 100
        CajetaAlter.Text = Fx_to_EgoAlter(CajetaFx.Text, 1)
        Barrica_Alter.Value = CajetaAlter.Text * 100
        CajetaEquity.Text = Round(1 - CajetaEgo.Text - CajetaAlter.Text, 2)

        Signito.Text = "+"
        ' An Fx above MaxFx belongs to the "-" half; anything else is "+".
        If CajetaFx.Text > MaxFx Then Signito.Text = "-"

        If CajetaFx.Parent.Name = "Form1" Then
            Dim TipoCjetaFx As Byte = 2 - Indice Mod 2
            Dim IndexFx As Byte = (Indice + 3) \ 2

            Form1.LlenarMatriz(0, TipoCjetaFx, CajetaFx.Text, IndexFx)
        End If

    End Sub

    ''' <summary>
    ''' Turns the ten controls of group i on or off together, looking each one up on the form by its
    ''' stem plus i.
    ''' </summary>
    Public Sub EnableDisableFx(sender As Form, i As Integer, Activado As Boolean)
        Dim Controlitos As New List(Of Control)
        Controlitos.Add(sender.Controls("txtFx" & i))
        Controlitos.Add(sender.Controls("lblSigno" & i))
        Controlitos.Add(sender.Controls("chkMaximizer" & i))
        Controlitos.Add(sender.Controls("hsbGrado" & i))
        Controlitos.Add(sender.Controls("txtGrado" & i))
        Controlitos.Add(sender.Controls("hsbEgo" & i))
        Controlitos.Add(sender.Controls("txtEgo" & i))
        Controlitos.Add(sender.Controls("hsbAlter" & i))
        Controlitos.Add(sender.Controls("txtAlter" & i))
        Controlitos.Add(sender.Controls("txtEquity" & i))

        For Each uno As Control In Controlitos
            uno.Enabled = Activado
        Next

    End Sub

    ''' <summary>
    ''' Selects the whole Fx text on a click, so typing replaces it.
    ''' </summary>
    Public Sub FxCogeFoco(ByVal sender As TextBox, ByVal e As MouseEventArgs)
        sender.SelectAll()

    End Sub

    ''' <summary>
    ''' Runs when an Fx box loses focus and leaves unmodified boxes alone. A valid entry is spread
    ''' into its group through Fx_Controles, then the owning form is refreshed by the same
    ''' parent-name rules as the scroll handler.
    ''' </summary>
    Public Sub FxPierdeFoco(ByVal sender As TextBox, ByVal e As System.EventArgs)
        Dim i As Byte = Val(Replace(sender.Name, "txtFx", ""))

        If Not sender.Modified Then Exit Sub

        ' Black is restored first so that a red mark from an earlier bad entry clears on a valid
        ' one.
        sender.ForeColor = Color.Black

        ' Fx must be a number between 1 and 462. Other input is coloured red, the linked controls
        ' keep their old values, and the box takes back the Fx that they show.
        If Not IsNumeric(sender.Text) OrElse sender.Text < 1 OrElse sender.Text > 462 Then
            sender.ForeColor = Color.Red
            ' The restored Fx is rebuilt from the Ego and Alter boxes in twentieths, with MaxFx
            ' added back when the sign label reads "-".
            sender.Text = EgoAlter_to_Fx(sender.Parent.Controls("txtEgo" & i).Text * 20, sender.Parent.Controls("txtAlter" & i).Text * 20)
            If sender.Parent.Controls("lblSigno" & i).Text = "-" Then sender.Text += MaxFx
        Else
            Fx_Controles(sender)

            If sender.Parent.Name = "Form1" Then
                Form1.CopiarTransparencias()

                If i < 5 Then
                    Form1.PintarEquilibrios()
                Else
                    Form1.PintarEvaluacion()
                End If


            ElseIf sender.Parent.Name = "Form3" Then
                Exit Sub

            ElseIf sender.Parent.Name = "Mundo_2" Then
                If i = 1 Then Mundo_2.Reevaluacion()

            ElseIf sender.Parent.Name = "TabPage1" Then
                frmFuncion_Funciones_7.SeleccionaCalculaSegmentos()


            End If

        End If

    End Sub

    ''' <summary>
    ''' Moves the Fx value to the other half: "+" adds MaxFx and "-" subtracts it, so Fx 10 becomes
    ''' 10 + MaxFx. Fx_Controles then recomputes Ego and Alter and resets the label from the new
    ''' value, which flips it.
    ''' </summary>
    Public Sub ClickEtiqueta(sender As Label, e As MouseEventArgs)
        Dim Indice As Byte = Val(Right(sender.Name, 1))
        Dim CajaFx As TextBox = sender.Parent.Controls("txtFx" & Indice)
        Dim Valor As Int16 = CDec(CajaFx.Text)

        If sender.Text = "+" Then Valor += MaxFx Else Valor -= MaxFx

        ' With a String on one side and a number on the other, VB's + and - convert the text and
        ' do arithmetic rather than concatenation.
        If sender.Text = "+" Then CajaFx.Text += MaxFx Else CajaFx.Text -= MaxFx

        Fx_Controles(CajaFx)

        If sender.Parent.Name = "Form1" Then
            Form1.CopiarTransparencias()
            If Indice < 5 Then
                Form1.PintarEquilibrios()
            Else
                Form1.PintarEvaluacion()
            End If

        ElseIf sender.Parent.Name = "Form3" Then
            Exit Sub

        ElseIf sender.Parent.Name = "Mundo_2" Then
            ' On Mundo_2 the re-evaluation runs for every index; any index other than 1 first
            ' breaks into an attached debugger.
            If Indice <> 1 Then Debugger.Break()
            Mundo_2.Reevaluacion()

        ElseIf sender.Parent.Name = "TabPage1" Then
            frmFuncion_Funciones_7.SeleccionaCalculaSegmentos()

        End If

    End Sub

    ''' <summary>
    ''' Clicking a maximizer changes no other control and only refreshes the owning form. Form3 has
    ''' no branch, so nothing happens there.
    ''' </summary>
    Public Sub chkMaximizerClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Indice As Byte = Val(Replace(sender.Name, "chkMaximizer", ""))

        If sender.Parent.Name = "Form1" Then
            Form1.CopiarTransparencias()
            If Indice < 5 Then
                Form1.PintarEquilibrios()
            Else
                Form1.PintarEvaluacion()
            End If

        ElseIf sender.Parent.Name = "Mundo_2" Then
            If Indice = 1 Then Mundo_2.Reevaluacion()

        ElseIf sender.Parent.Name = "TabPage1" Then
            frmFuncion_Funciones_7.SeleccionaCalculaSegmentos()

        End If

    End Sub

    'vert

    Public Sub Participaciones(ByVal Tabla As DataGridView, ByVal TipoObjeto As Object, ByVal Columna As Byte, ByVal FilaIni As Byte, ByVal FilaFin As Byte, ByVal IndiceOffSet As Short)
        ' Sets participation flags on the selected rows of one grid column, or on every row from
        ' FilaIni to FilaFin when none is selected. The flags come from the participate checkbox,
        ' or the mutation one for column 5, and 100 is then shared evenly among the flagged rows.
        ' Row i maps to TipoObjeto(i + IndiceOffSet).
        Dim CentenaIndividuos As Byte, Suma As Single
        Dim Participa As CheckBox
        Dim Algo As Boolean = False
        Dim i As Byte
        Dim Caja = New Object
        Caja = Tabla.Parent
        Dim Etiqueta As Label

        Participa = Caja.Controls("chkParticipa")
        If Columna = 5 Then Participa = Caja.Controls("chkMuta")
        Etiqueta = Caja.Controls("lblParticipaTotal")
        If Columna = 5 Then Etiqueta = Caja.Controls("lblMutaTotal")

        'Si hay celdas seleccionadas
        For i = FilaIni To FilaFin
            If Tabla(Columna, i).Selected Then
                Algo = True

                ' The Abs of Val of the checkbox state is expected to give 0 or 1; any other
                ' result breaks into an attached debugger.
                TipoObjeto(i + IndiceOffSet).Individuos = Math.Abs(Val(Participa.Checked))

                If TipoObjeto(i + IndiceOffSet).Individuos <> 0 And TipoObjeto(i + IndiceOffSet).Individuos <> 1 Then Debugger.Break()
            End If
        Next

        'Si no había celdas, pues todas a 1
        If Not (Algo) Then
            For i = FilaIni To FilaFin
                TipoObjeto(i + IndiceOffSet).Individuos = Math.Abs(Val(Participa.Checked))

                If TipoObjeto(i + IndiceOffSet).Individuos <> 0 And TipoObjeto(i + IndiceOffSet).Individuos <> 1 Then Debugger.Break()
            Next

        End If

        'Contamos los que participan
        For i = FilaIni To FilaFin
            ' Any nonzero Individuos counts as one participant.
            If TipoObjeto(i + IndiceOffSet).Individuos Then CentenaIndividuos += 1
        Next

        'Repartimos centenas de individuos
        For i = FilaIni To FilaFin
            If TipoObjeto(i + IndiceOffSet).Individuos Then
                ' Each participant gets 100 / n rounded to two decimals. With 3 participants each
                ' gets 33.33, and the running sum is 99.99.
                TipoObjeto(i + IndiceOffSet).Individuos = Round(100 / CentenaIndividuos, 2)
            End If
            Suma = Math.Round(Suma + TipoObjeto(i + IndiceOffSet).Individuos, 2)
        Next

        'Cuadramos centenas
        If Suma <> 100 Then
            For i = FilaIni To FilaFin
                If TipoObjeto(i + IndiceOffSet).Individuos Then
                    If Suma > 100 Then
                        TipoObjeto(i + IndiceOffSet).Individuos = Math.Round(TipoObjeto(i + IndiceOffSet).Individuos - (Suma - 100), 2)
                        Exit For
                    Else
                        TipoObjeto(i + IndiceOffSet).Individuos = Math.Round(TipoObjeto(i + IndiceOffSet).Individuos + (100 - Suma), 2)
                        Exit For
                    End If
                End If
            Next
        End If

        ' The total is recomputed from the values written to the grid, so the label turns black
        ' only when they add up to exactly 100.
        Suma = 0
        For i = FilaIni To FilaFin
            Tabla(Columna, i).Value = TipoObjeto(i + IndiceOffSet).Individuos
            Suma = Math.Round(Suma + TipoObjeto(i + IndiceOffSet).Individuos, 2)
        Next

        Etiqueta.Text = Suma

        If Suma = 100 Then Etiqueta.ForeColor = Color.Black Else Etiqueta.ForeColor = Color.Red

    End Sub

    ''' <summary>
    ''' After a cell edit, stores the cell's value, rounded to two decimals, in Categoria(F +
    ''' IndiceOffSet) and re-totals the column without rebalancing. An edit that breaks the 100
    ''' total just turns the label red. Column 5 uses the mutation total label.
    ''' </summary>
    Public Sub ParticipacionesCellEndEdit(ByVal Tabla As DataGridView, ByVal Categoria As Object, ByVal C As Byte, ByVal F As Byte, ByVal FilaIni As Byte, ByVal FilaFin As Byte, ByVal IndiceOffSet As Short)
        Dim Caja = New Object
        Caja = Tabla.Parent
        Dim Etiqueta As Label = Caja.Controls("lblParticipaTotal")
        Dim Suma As Single, Suma2 As Single

        If C = 5 Then
            Etiqueta = Caja.Controls("lblMutaTotal")
        End If

        Suma2 = Tabla(C, F).Value
        Categoria(F + IndiceOffSet).Individuos = Math.Round(Suma2, 2)

        'Sumamos columna
        Suma = 0
        ' F is reused as the loop variable once the edited row has been stored.
        For F = FilaIni To FilaFin
            Suma = Math.Round(Suma + Categoria(F + IndiceOffSet).Individuos, 2)
        Next

        Etiqueta.Text = Suma

        If Suma = 100 Then Etiqueta.ForeColor = Color.Black Else Etiqueta.ForeColor = Color.Red

    End Sub

End Module
