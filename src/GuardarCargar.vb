''' <summary>
''' Saves and loads three kinds of settings as tab-separated text through Windows file dialogs: 20
''' strategies taken from Gene starting just after GenePoolBuffer, 10 games made of payoff matrices
''' in PagoJ1/PagoJ2 plus Juego records, and the world options shown on Mundo_2. Each writer puts a
''' description line before each data line. Each reader skips or checks that line and takes the data
''' by fixed position, so a writer and its reader must stay in step line for line. Cargar20,
''' CargarJuegos and CargarMundo share the reader in objStreamReader, creating and closing it within
''' each call. Cargar20_Old reads the strategy layout without a Racismo block and derives Racismo
''' instead.
''' </summary>
Module GuardarCargar

    ''' <summary>
    ''' Shared reader for Cargar20, CargarJuegos and CargarMundo; each of them assigns a fresh
    ''' reader over the chosen file and closes it when done.
    ''' </summary>
    Public objStreamReader As IO.StreamReader

    ''' <summary>
    ''' Writes strategies GenePoolBuffer+1 through GenePoolBuffer+20 as blocks between
    ''' "&lt;Estrategia n&gt;" tags, with one description line and then its data in each section;
    ''' Cargar20 reads these sections in the same order.
    ''' </summary>
    Public Sub Guardar20()
        Dim dialogobj As New SaveFileDialog
        dialogobj.Filter = "Strategy file|*.txt"
        dialogobj.Title = "Save a Strategy file"
        dialogobj.ShowDialog()

        Dim stream As IO.StreamWriter
        Dim hh As Byte
        Dim Especiecita As Especie

        ' The dialog result is not checked; a cancelled dialog leaves FileName empty, so this jump
        ' skips creating any file.
        If dialogobj.FileName = "" Then GoTo Final

        stream = New IO.StreamWriter(dialogobj.OpenFile)

        For hh = 1 To 20
            Especiecita = Gene(GenePoolBuffer + hh)

            stream.WriteLine("<Estrategia " & hh & ">")
            stream.WriteLine(".Individuos As Single - Para contar cuántos individuos hay de cierta especie o qué proporción les corresponde.")
            ' Numbers are turned into text with the current culture, so a Single such as 0.5 may
            ' be written with a comma and must be read back under a matching culture.
            stream.Write(Especiecita.Individuos & vbCrLf)

            ' The description says 13, but the loop below writes 14 rows, for indices 0 through
            ' 13, and the readers expect exactly 14.
            stream.WriteLine(".PropiaFx    .PropiaMax  .PropiaGrado    .AjenaFx    .AjenaMax   .AjenaGrado (13 de cada uno y todos son Byte).")
            For i As Byte = 0 To 13
                ' Each row starts with its own index, so the readers take the six values from
                ' Valores(1) to Valores(6) and ignore Valores(0).
                stream.Write(i & vbTab & Especiecita.PropiaFx(i) & vbTab & Especiecita.PropiaMax(i) & vbTab & Especiecita.PropiaGrado(i) & vbTab & Especiecita.AjenaFx(i) & vbTab & Especiecita.AjenaMax(i) & vbTab & Especiecita.AjenaGrado(i) & vbCrLf)
            Next

            stream.WriteLine(".TipoBusqueda (0 - 3)")
            stream.Write(Especiecita.TipoBusqueda(0) & vbTab & Especiecita.TipoBusqueda(1) & vbCrLf)

            stream.WriteLine(".Profundidad .Direccion  .EvaluaRivalDeEvaluado [0 = no, 1 = sí]")
            stream.Write(Especiecita.Profundidad & vbTab & Especiecita.Direccion & vbTab & Especiecita.EvaluaRivalDeEvaluado & vbCrLf)

            stream.WriteLine(".Trigger (0|1) As Single     '0 será el margen inferior, 1 será el superior.")
            stream.Write(Especiecita.Trigger(0) & vbTab & Especiecita.Trigger(1) & vbCrLf)

            stream.WriteLine(".Racismo     '-1 Endofobia / 0 Neutral / 1 Xenofobia")
            stream.Write(Especiecita.Racismo & vbCrLf)

            stream.WriteLine(".ColorinFondo As Color (R, G, B), .ColorinFuente As Color (R, G, B)")
            ' The colours are stored as six byte components, background RGB then font RGB; alpha
            ' is not written, so loading rebuilds the colours as opaque.
            stream.Write(Especiecita.ColorinFondo.R & vbTab & Especiecita.ColorinFondo.G & vbTab & Especiecita.ColorinFondo.B & vbTab & _
                         Especiecita.ColorinFuente.R & vbTab & Especiecita.ColorinFuente.G & vbTab & Especiecita.ColorinFuente.B & vbCrLf)

            stream.WriteLine(".Nombre As String")
            ' The name is written raw; the readers keep only Valores(0), so any text after a tab
            ' in the name is lost on loading.
            stream.Write(Especiecita.Nombre & vbCrLf)

            stream.WriteLine("</Estrategia " & hh & ">")
            Especiecita = Nothing
        Next
        ' The "Fin" trailer is not read by Cargar20, which stops after exactly 20 blocks.
        stream.WriteLine("Fin")
        stream.Close()

Final:
    End Sub

    ''' <summary>
    ''' Fills the same 20 Gene slots that Guardar20 writes. Each section's description line is read
    ''' and checked with BuscarAtributo, and its data line is read whatever the result, so the
    ''' position in the file stays aligned even when the check fails and that field is left
    ''' unchanged.
    ''' </summary>
    Public Sub Cargar20()
        Dim Dialogobj As New OpenFileDialog
        Dialogobj.Filter = "Estrategias|*.txt"
        Dialogobj.Title = "Select a strategies file"

        If Dialogobj.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        Dim Tabuladores() As String = {vbTab}
        Dim line As String
        Dim Atributo As String
        Dim Valores() As String
        Dim Especiecita As Especie = Nothing

        objStreamReader = New IO.StreamReader(Dialogobj.OpenFile)

        For hijo As Byte = 1 To 20
            'Atributos
            line = objStreamReader.ReadLine

            Especiecita = Gene(GenePoolBuffer + hijo)

            ' Both lines are read before the check, so a description that does not match still
            ' consumes its data line.
            Atributo = objStreamReader.ReadLine
            line = objStreamReader.ReadLine


            ' Only the first word is compared, so ".Individuos As Single - ..." matches on
            ' ".Individuos".
            If BuscarAtributo(Atributo) Then
                Valores = line.Split(Tabuladores, StringSplitOptions.RemoveEmptyEntries)
                ' The text is converted implicitly to the field's type; text that is not numeric
                ' throws here.
                Especiecita.Individuos = Valores(0)
            End If

            Atributo = objStreamReader.ReadLine
            If BuscarAtributo(Atributo) Then

                ' The block header's first word is ".PropiaFx", so it passes BuscarAtributo; its
                ' 14 data rows follow.
                For Caracteristica As Integer = 0 To 13
                    line = objStreamReader.ReadLine
                    Valores = line.Split(Tabuladores, StringSplitOptions.RemoveEmptyEntries)
                    Especiecita.PropiaFx(Caracteristica) = Valores(1)
                    Especiecita.PropiaMax(Caracteristica) = Valores(2)
                    Especiecita.PropiaGrado(Caracteristica) = Valores(3)
                    Especiecita.AjenaFx(Caracteristica) = Valores(4)
                    Especiecita.AjenaMax(Caracteristica) = Valores(5)
                    Especiecita.AjenaGrado(Caracteristica) = Valores(6)
                Next
            Else
                ' If the header is not recognised, the 14 rows are still read and thrown away,
                ' keeping the next section aligned.
                For Caracteristica = 0 To 13
                    objStreamReader.ReadLine()
                Next
            End If

            ' From here on, each section is one description line and one data line, matched on
            ' .TipoBusqueda, .Profundidad, .Trigger, .Racismo, .ColorinFondo and .Nombre in turn.
            Atributo = objStreamReader.ReadLine
            line = objStreamReader.ReadLine

            If BuscarAtributo(Atributo) Then
                Valores = line.Split(Tabuladores, StringSplitOptions.RemoveEmptyEntries)
                Especiecita.TipoBusqueda(0) = Valores(0)
                Especiecita.TipoBusqueda(1) = Valores(1)
            End If

            Atributo = objStreamReader.ReadLine
            line = objStreamReader.ReadLine

            If BuscarAtributo(Atributo) Then
                Valores = line.Split(Tabuladores, StringSplitOptions.RemoveEmptyEntries)
                Especiecita.Profundidad = Valores(0)
                Especiecita.Direccion = Valores(1)
                Especiecita.EvaluaRivalDeEvaluado = Valores(2)
            End If

            Atributo = objStreamReader.ReadLine
            line = objStreamReader.ReadLine

            If BuscarAtributo(Atributo) Then
                Valores = line.Split(Tabuladores, StringSplitOptions.RemoveEmptyEntries)
                Especiecita.Trigger(0) = Valores(0)
                Especiecita.Trigger(1) = Valores(1)
            End If

            Atributo = objStreamReader.ReadLine
            line = objStreamReader.ReadLine

            If BuscarAtributo(Atributo) Then
                Valores = line.Split(Tabuladores, StringSplitOptions.RemoveEmptyEntries)
                ' Racismo is written as -1, 0 or 1, so a leading minus sign must survive the
                ' conversion.
                Especiecita.Racismo = Valores(0)
            End If

            Atributo = objStreamReader.ReadLine
            line = objStreamReader.ReadLine

            If BuscarAtributo(Atributo) Then
                Valores = line.Split(Tabuladores, StringSplitOptions.RemoveEmptyEntries)
                ' Color.FromArgb with three arguments needs each component in 0 to 255; a value
                ' outside that range throws an ArgumentException.
                Especiecita.ColorinFondo = Color.FromArgb(Valores(0), Valores(1), Valores(2))
                Especiecita.ColorinFuente = Color.FromArgb(Valores(3), Valores(4), Valores(5))
            End If

            Atributo = objStreamReader.ReadLine
            line = objStreamReader.ReadLine

            If BuscarAtributo(Atributo) Then
                Valores = line.Split(Tabuladores, StringSplitOptions.RemoveEmptyEntries)
                Especiecita.Nombre = Valores(0)
            End If

            Especiecita = Nothing

            ' Consumes the "</Estrategia n>" closing tag, so the next loop pass starts on the next
            ' opening tag.
            line = objStreamReader.ReadLine
        Next

        objStreamReader.Close()
    End Sub

    ''' <summary>
    ''' Returns True when the first space-separated word of the line equals one of the 16 known
    ''' attribute names exactly, including case; the list is built again on each call.
    ''' </summary>
    Public Function BuscarAtributo(ByVal StrLineAtributo As String) As Boolean
        Dim AtributoModeloArray As New List(Of String)
        Dim Palabras() As String

        AtributoModeloArray.Add(".Individuos")
        AtributoModeloArray.Add(".PropiaFx")
        AtributoModeloArray.Add(".PropiaMax")
        AtributoModeloArray.Add(".PropiaGrado")
        AtributoModeloArray.Add(".AjenaFx")
        AtributoModeloArray.Add(".AjenaMax")
        AtributoModeloArray.Add(".AjenaGrado")
        AtributoModeloArray.Add(".TipoBusqueda")
        AtributoModeloArray.Add(".Profundidad")
        AtributoModeloArray.Add(".Direccion")
        AtributoModeloArray.Add(".EvaluaRivalDeEvaluado")
        AtributoModeloArray.Add(".Trigger")
        AtributoModeloArray.Add(".Racismo")
        AtributoModeloArray.Add(".ColorinFondo")
        AtributoModeloArray.Add(".ColorinFuente")
        AtributoModeloArray.Add(".Nombre")

        ' A line with no space, including an empty one, is compared as a whole.
        If InStr(StrLineAtributo, " ") <> 0 Then
            ' A leading space gives an empty first word, so " .Trigger" does not match.
            Palabras = Split(StrLineAtributo, " ")
        Else
            ReDim Palabras(0)
            Palabras(0) = StrLineAtributo
        End If

        ' False is the result when the loop finds no match, for example for ".Racismo2" or
        ' ".trigger".
        BuscarAtributo = False

        For j As Integer = 0 To AtributoModeloArray.Count - 1

            If Palabras(0) = AtributoModeloArray.Item(j) Then
                Return True
            End If

        Next

    End Function

    ''' <summary>
    ''' Writes games 1 to 10. Each game has a "Juego(n)" line, a dashed header, five payoff rows, a
    ''' dashed footer, a description line, one line of eight Juego fields and a separator line.
    ''' CargarJuegos skips the fixed lines by count.
    ''' </summary>
    Public Sub GuardarJuegos()
        Dim dialogobj As New SaveFileDialog
        dialogobj.Filter = "Games file|*.gms"
        dialogobj.Title = "Save a set of games file"
        dialogobj.ShowDialog()

        Dim stream As IO.StreamWriter

        If dialogobj.FileName = "" Then GoTo Final

        stream = New IO.StreamWriter(dialogobj.OpenFile)

        For arcade As Integer = 1 To 10

            stream.WriteLine("Juego(" & arcade & ")")

            stream.WriteLine("----- Pagos -----")
            For Jugada1 As Integer = 0 To 4
                For Jugada2 As Integer = 0 To 4
                    ' Only the entries at [arcade, Jugada1, Jugada2, 0, 0] are saved. Each row
                    ' holds ten values that alternate between player 1 and player 2 and ends with
                    ' a trailing tab, which the reader's RemoveEmptyEntries drops.
                    stream.Write(PagoJ1(arcade, Jugada1, Jugada2, 0, 0) & vbTab & PagoJ2(arcade, Jugada1, Jugada2, 0, 0) & vbTab)
                Next
                stream.WriteLine()
            Next
            stream.WriteLine("-----------------")

            stream.WriteLine(".Filas / .Columnas / .Nombre / .Simultaneo / .A_igual_B / .A_diferente_B / .Intermedios / .Individuos")

            With Juego(arcade)
                ' Nombre sits third among the fields, so a tab inside it, or an empty name removed
                ' by RemoveEmptyEntries, would shift every later field when it is read back.
                stream.WriteLine(.Filas & vbTab & _
                                 .Columnas & vbTab & _
                                 .Nombre & vbTab & _
                                 .Simultaneo & vbTab & _
                                 .A_igual_B & vbTab & _
                                 .A_diferente_B & vbTab & _
                                 .Intermedios & vbTab & _
                                 .Individuos)
            End With
            stream.WriteLine("---------------------------------------------------")
        Next

        stream.Close()

Final:
    End Sub

    ''' <summary>
    ''' Reads the 10 game blocks that GuardarJuegos writes back into PagoJ1, PagoJ2 and Juego, and
    ''' copies some fields of each game into Form1.DataGridView0.
    ''' </summary>
    Public Sub CargarJuegos()
        Dim Dialogobj As New OpenFileDialog
        Dialogobj.Filter = "Games|*.gms"
        Dialogobj.Title = "Select a set of games file"

        If Dialogobj.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        Dim Tabuladores() As String = {vbTab}
        Dim line As String
        Dim Valores() As String

        objStreamReader = New IO.StreamReader(Dialogobj.OpenFile)

        For Arcade As Integer = 1 To 10

            ' Skips the "Juego(n)" line and the "----- Pagos -----" header.
            objStreamReader.ReadLine()
            objStreamReader.ReadLine()
            For Jugada1 As Integer = 0 To 4
                line = objStreamReader.ReadLine
                Valores = line.Split(Tabuladores, StringSplitOptions.RemoveEmptyEntries)
                For Jugada2 = 0 To 4
                    ' Player 1's payoff for column Jugada2 is at the even index and player 2's at
                    ' the next odd one; for example, Jugada2 = 3 reads Valores(6) and Valores(7).
                    PagoJ1(Arcade, Jugada1, Jugada2, 0, 0) = Valores(Jugada2 * 2)
                    PagoJ2(Arcade, Jugada1, Jugada2, 0, 0) = Valores(Jugada2 * 2 + 1)
                Next
            Next

            ' Skips the dashed footer and the field description line.
            objStreamReader.ReadLine()
            objStreamReader.ReadLine()

            With Juego(Arcade)
                line = objStreamReader.ReadLine
                ' RemoveEmptyEntries drops empty fields, so every one of the eight fields must be
                ' non-empty for the indices below to line up.
                Valores = line.Split(Tabuladores, StringSplitOptions.RemoveEmptyEntries)
                .Filas = Valores(0)
                .Columnas = Valores(1)
                .Nombre = Valores(2)
                .Simultaneo = Valores(3)
                .A_igual_B = Valores(4)
                .A_diferente_B = Valores(5)
                .Intermedios = Valores(6)
                .Individuos = Valores(7)

                ' Grid rows are indexed by game number from 1 to 10, so the grid needs a row at
                ' index 10; columns 1 to 5 receive Nombre, Individuos, Simultaneo, A_igual_B and
                ' A_diferente_B.
                Form1.DataGridView0.Item(1, Arcade).Value = .Nombre
                Form1.DataGridView0.Item(2, Arcade).Value = .Individuos
                Form1.DataGridView0.Item(3, Arcade).Value = .Simultaneo
                Form1.DataGridView0.Item(4, Arcade).Value = .A_igual_B
                Form1.DataGridView0.Item(5, Arcade).Value = .A_diferente_B
            End With

            ' Skips the separator line that ends the game block.
            objStreamReader.ReadLine()
        Next

        objStreamReader.Close()
    End Sub

    ''' <summary>
    ''' Writes the Mundo_2 options as eight pairs of a description line and a data line; CargarMundo
    ''' reads them back in this order.
    ''' </summary>
    Public Sub GuardarMundo()
        Dim dialogobj As New SaveFileDialog
        dialogobj.Filter = "World|*.wld"
        dialogobj.Title = "Save world settings"
        dialogobj.ShowDialog()

        Dim stream As IO.StreamWriter
        If dialogobj.FileName = "" Then GoTo Final

        stream = New IO.StreamWriter(dialogobj.OpenFile)

        With stream

            .WriteLine("Iteraciones    Máximo número de interacciones (matches)")
            ' The maxima are written before the values so that the reader can widen each scroll
            ' bar's range before it sets Value.
            .WriteLine(Mundo_2.hsbIteraciones.Maximum & vbTab & Mundo_2.hsbMaxJugadas.Maximum & vbTab & Mundo_2.hsbIteraciones.Value & vbTab & Mundo_2.hsbMaxJugadas.Value)

            Dim RTipo As String = ""
            ' The selected option is saved as the last two characters of the checked button's
            ' name, which are the codes listed on the next description line. Declaring the loop
            ' variable As RadioButton casts every control in the group, unlike the GroupBox3 loop,
            ' which checks the type first.
            For Each ctrl As RadioButton In Mundo_2.GroupBox1.Controls
                If ctrl.Checked Then
                    RTipo = Right(ctrl.Name, 2)
                    Exit For
                End If
            Next
            .WriteLine("Tipo de vecindario: 01 = Von Neumann, 02 = Moore, 03 = Moore extended")
            .WriteLine(RTipo)

            For Each ctrl As RadioButton In Mundo_2.GroupBox2.Controls
                If ctrl.Checked Then
                    RTipo = Right(ctrl.Name, 2)
                    Exit For
                End If
            Next
            .WriteLine("Random neighbours: 04 = None, 05 = All, 06 = 50 %, 07 = 33 %, 08 = 25 %")
            .WriteLine(RTipo)

            ' GroupBox3 may hold controls other than radio buttons; those are skipped, and Checked
            ' and Name are late-bound on the rest.
            For Each obj In Mundo_2.GroupBox3.Controls
                If TypeOf (obj) Is RadioButton Then
                    If obj.Checked = True Then
                        RTipo = Right(obj.Name, 2)
                        Exit For
                    End If
                End If
            Next
            .WriteLine("Transition rule: 09 = MaxiMax, 10 = Replicator Dynamics, 11 = Best average")
            .WriteLine(RTipo)

            .WriteLine("Points per Match   Replicator Dynamics factor")
            ' Booleans are written as True or False, which the reader turns back into Boolean by
            ' implicit conversion.
            .WriteLine(Mundo_2.chkDivideJugadas.Checked & vbTab & Mundo_2.txtReplicExp.Text)

            .WriteLine("Mutations on/off   Mutation rate   Closed gene pool")
            .WriteLine(Mundo_2.chkMutaciones.Checked & vbTab & Mundo_2.hsbMutaciones.Value & vbTab & Mundo_2.chkMutacionLimitada.Checked)

            .WriteLine("Copy same class    Copy lower class    Copy higher class   Copy parents class")
            .WriteLine(Mundo_2.chkCopiarCasta0.Checked & vbTab & Mundo_2.chkCopiarCasta1.Checked & vbTab & Mundo_2.chkCopiarCasta2.Checked & vbTab & Mundo_2.chkCopiarCastaPadres.Checked)

            .WriteLine("Min to survive     Check every X matches   Min to reproduce")
            .WriteLine(Mundo_2.hsbMinimoVivir.Value & vbTab & Mundo_2.hsbCadaX.Value & vbTab & Mundo_2.hsbMinimoReproducir.Value)

            .WriteLine("Racismo    R   G   B   Trembling Hand  Azar condicionado   Complete Info   Only pay off dominant equilibria")
            .WriteLine(Mundo_2.chkRacismo.Checked & vbTab & Mundo_2.chkRacismoR.Checked & vbTab & Mundo_2.chkRacismoG.Checked & vbTab & Mundo_2.chkRacismoB.Checked & vbTab & _
                       Mundo_2.chkTrembling.Checked & vbTab & Mundo_2.chkAzarMirando.Checked & vbTab & Mundo_2.chkInfoCompleta.Checked & vbTab & Mundo_2.chkPayOffDominant.Checked)

        End With
        stream.Close()

Final:
    End Sub

    ''' <summary>
    ''' Restores the world options from a file written by GuardarMundo, setting the controls on
    ''' Mundo_2 and, for the survival and reproduction thresholds, the globals MinimoParaVivir,
    ''' CadaXjugadas and MinimoParaReproducir directly.
    ''' </summary>
    Public Sub CargarMundo()
        Dim Dialogobj As New OpenFileDialog
        Dialogobj.Filter = "World|*.wld"
        Dialogobj.Title = "Select world settings"

        If Dialogobj.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        Dim Tabuladores() As String = {vbTab}
        Dim Atributo As String
        Dim Valores() As String

        objStreamReader = New IO.StreamReader(Dialogobj.OpenFile)

        With objStreamReader

            .ReadLine()                 'Linea anotaciones
            Atributo = .ReadLine()
            Valores = Atributo.Split(Tabuladores, StringSplitOptions.RemoveEmptyEntries)
            ' Each Maximum is set before its Value, because a Value outside the scroll bar's
            ' current range throws.
            Mundo_2.hsbIteraciones.Maximum = Valores(0)
            Mundo_2.hsbMaxJugadas.Maximum = Valores(1)
            Mundo_2.hsbIteraciones.Value = Valores(2)
            Mundo_2.hsbMaxJugadas.Value = Valores(3)

            ' The labels are set here directly to show the loaded values.
            Mundo_2.lblIteraciones.Text = Valores(2)
            Mundo_2.lblMaxJugadas.Text = Valores(3)

            Dim args As New System.EventArgs

            .ReadLine()                 'Linea anotaciones
            Atributo = .ReadLine()
            ' Controls.Item looks the button up by name, so code "01" finds "RadioButton01". An
            ' unknown code returns Nothing, and the next line then throws.
            Dim VecindarioTipo As RadioButton = Mundo_2.GroupBox1.Controls.Item("RadioButton" & Atributo)
            VecindarioTipo.Checked = True
            ' Calls RadioButtonClick_2 with the button as sender and an empty EventArgs, as is
            ' done for each of the three groups.
            Mundo_2.RadioButtonClick_2(VecindarioTipo, args)

            .ReadLine()                 'Linea anotaciones
            Atributo = .ReadLine()
            Dim RTipo As RadioButton = Mundo_2.GroupBox2.Controls.Item("RadioButton" & Atributo)
            RTipo.Checked = True
            Mundo_2.RadioButtonClick_2(RTipo, args)

            .ReadLine()                 'Linea anotaciones
            Atributo = .ReadLine()
            Dim RegimenTransito As RadioButton = Mundo_2.GroupBox3.Controls.Item("RadioButton" & Atributo)
            RegimenTransito.Checked = True
            Mundo_2.RadioButtonClick_2(RegimenTransito, args)

            .ReadLine()                 'Linea anotaciones
            Atributo = .ReadLine()
            Valores = Atributo.Split(Tabuladores, StringSplitOptions.RemoveEmptyEntries)
            Mundo_2.chkDivideJugadas.Checked = Valores(0)
            Mundo_2.txtReplicExp.Text = Valores(1)

            .ReadLine()                 'Linea anotaciones
            Atributo = .ReadLine()
            Valores = Atributo.Split(Tabuladores, StringSplitOptions.RemoveEmptyEntries)
            Mundo_2.chkMutaciones.Checked = Valores(0)
            Mundo_2.hsbMutaciones.Value = Valores(1)
            ' The stored value is shown divided by 1000; for example, 25 gives "Mutations: 0.025",
            ' formatted in the current culture.
            Mundo_2.chkMutaciones.Text = "Mutations: " & Valores(1) / 1000
            Mundo_2.chkMutacionLimitada.Checked = Valores(2)

            .ReadLine()                 'Linea anotaciones
            Atributo = .ReadLine()
            Valores = Atributo.Split(Tabuladores, StringSplitOptions.RemoveEmptyEntries)
            Mundo_2.chkCopiarCasta0.Checked = Valores(0)
            Mundo_2.chkCopiarCasta1.Checked = Valores(1)
            Mundo_2.chkCopiarCasta2.Checked = Valores(2)
            Mundo_2.chkCopiarCastaPadres.Checked = Valores(3)

            .ReadLine()                 'Linea anotaciones
            Atributo = .ReadLine()
            Valores = Atributo.Split(Tabuladores, StringSplitOptions.RemoveEmptyEntries)
            Mundo_2.hsbMinimoVivir.Value = Valores(0)
            ' The stored value is in tenths; 35 gives 3.5 for both the label and MinimoParaVivir,
            ' while CadaXjugadas and MinimoParaReproducir take their values unscaled.
            Mundo_2.lblMinimoVivir.Text = Valores(0) / 10
            MinimoParaVivir = Valores(0) / 10

            Mundo_2.hsbCadaX.Value = Valores(1)
            Mundo_2.lblCadaX.Text = Valores(1)
            CadaXjugadas = Valores(1)

            Mundo_2.hsbMinimoReproducir.Value = Valores(2)
            Mundo_2.lblMinimoReproducir.Text = Valores(2)
            MinimoParaReproducir = Valores(2)

            .ReadLine()                 'Linea anotaciones
            Atributo = .ReadLine()
            Valores = Atributo.Split(Tabuladores, StringSplitOptions.RemoveEmptyEntries)
            Mundo_2.chkRacismo.Checked = Valores(0)
            Mundo_2.chkRacismoR.Checked = Valores(1)
            Mundo_2.chkRacismoG.Checked = Valores(2)
            Mundo_2.chkRacismoB.Checked = Valores(3)
            Mundo_2.chkTrembling.Checked = Valores(4)
            Mundo_2.chkAzarMirando.Checked = Valores(5)
            Mundo_2.chkInfoCompleta.Checked = Valores(6)
            Mundo_2.chkPayOffDominant.Checked = Valores(7)

        End With
        objStreamReader.Close()
    End Sub

    ''' <summary>
    ''' Reads the same 20 Gene slots from a strategy layout with no Racismo section, using its own
    ''' local reader and skipping each description line by position without checking it.
    ''' </summary>
    Public Sub Cargar20_Old()
        Dim Dialogobj As New OpenFileDialog
        Dialogobj.Filter = "Estrategias|*.txt"
        Dialogobj.Title = "Select a strategies file"

        If Dialogobj.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub


        Dim StreamR As New IO.StreamReader(Dialogobj.OpenFile)

        Dim Tabuladores() As String = {vbTab}
        Dim line As String
        Dim Valores() As String
        Dim hijo As Integer
        Dim Especiecita As Especie = Nothing

        For hijo = 1 To 20
            ' Slot index: with GenePoolBuffer = 100, for example, hijo 1 to 20 fills Gene(101) to
            ' Gene(120).
            Dim j As Short = GenePoolBuffer + hijo
            Especiecita = Gene(j)

            ' Reads the opening tag, then the description line, keeping the third line, which
            ' holds Individuos.
            line = StreamR.ReadLine
            line = StreamR.ReadLine
            line = StreamR.ReadLine

            Valores = line.Split(Tabuladores, StringSplitOptions.RemoveEmptyEntries)
            Especiecita.Individuos = Valores(0)

            line = StreamR.ReadLine
            For Caracteristica As Integer = 0 To 13
                line = StreamR.ReadLine
                Valores = line.Split(Tabuladores, StringSplitOptions.RemoveEmptyEntries)
                Especiecita.PropiaFx(Caracteristica) = Valores(1)
                Especiecita.PropiaMax(Caracteristica) = Valores(2)
                Especiecita.PropiaGrado(Caracteristica) = Valores(3)
                Especiecita.AjenaFx(Caracteristica) = Valores(4)
                Especiecita.AjenaMax(Caracteristica) = Valores(5)
                Especiecita.AjenaGrado(Caracteristica) = Valores(6)
            Next
            ' Racismo is derived from the last AjenaGrado value: 20 gives 1, 10 gives 0, and 0
            ' gives -1.
            Especiecita.Racismo = Especiecita.AjenaGrado(13) / 10 - 1

            line = StreamR.ReadLine
            line = StreamR.ReadLine
            Valores = line.Split(Tabuladores, StringSplitOptions.RemoveEmptyEntries)
            Especiecita.TipoBusqueda(0) = Valores(0)
            Especiecita.TipoBusqueda(1) = Valores(1)

            line = StreamR.ReadLine
            line = StreamR.ReadLine
            Valores = line.Split(Tabuladores, StringSplitOptions.RemoveEmptyEntries)
            Especiecita.Profundidad = Valores(0)
            Especiecita.Direccion = Valores(1)
            Especiecita.EvaluaRivalDeEvaluado = Valores(2)

            line = StreamR.ReadLine
            line = StreamR.ReadLine
            Valores = line.Split(Tabuladores, StringSplitOptions.RemoveEmptyEntries)
            Especiecita.Trigger(0) = Valores(0)
            Especiecita.Trigger(1) = Valores(1)

            ' After Trigger this layout goes straight to the colours, with no Racismo pair in
            ' between.
            line = StreamR.ReadLine
            line = StreamR.ReadLine
            Valores = line.Split(Tabuladores, StringSplitOptions.RemoveEmptyEntries)
            Especiecita.ColorinFondo = Color.FromArgb(Valores(0), Valores(1), Valores(2))
            Especiecita.ColorinFuente = Color.FromArgb(Valores(3), Valores(4), Valores(5))

            line = StreamR.ReadLine
            line = StreamR.ReadLine
            Valores = line.Split(Tabuladores, StringSplitOptions.RemoveEmptyEntries)
            Especiecita.Nombre = Valores(0)

            Especiecita = Nothing

            ' Consumes the closing tag before the next strategy.
            StreamR.ReadLine()
        Next

        StreamR.Close()
    End Sub


End Module
