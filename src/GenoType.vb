' Holds the shared population state: per-individual records (Individuo), a caste colour table, and
' the species genomes reached through Gene. AsignarGenoma builds a random genome for each living
' individual and merges individuals with identical genomes into the earliest matching species.
' AsignarGenomaEditados and AsignarGenomaEditados_New instead take species from the 20 slots after
' GenePoolBuffer, whose Individuos counts act as percentages. Both population routines rely on
' CopiarGene to move genomes into species slots 1 to 20. Individuals in caste 11 never receive a
' genome of their own. AsignarGenoma and AsignarGenomaEditados call RecuentoEspecies afterwards,
' and both editing routines write the counts of species 1 to 8 to a debug label.
Imports System.Drawing.Color

Module GenoType

    Public Gene_() As Especie
    ''' <summary>
    ''' Indices 0 to 11, one colour per caste value; 11 is the caste that the population routines
    ''' map to GeneMorto.
    ''' </summary>
    Public ColorCasta(11) As Color
    Public Individuo() As Substancia
    ''' <summary>
    ''' Every population routine here sets the three species fields to the same Gene index, so they
    ''' differ only after code outside these routines changes them.
    ''' </summary>
    Class Substancia
        Public Padre As Short
        Public Madre As Short
        Public EspeciePasada As Short
        Public EspecieAntesDeMutar As Short
        Public EspeciePresente As Short
        Public CastaPasada As Byte
        Public CastaPresente As Byte
        Public Puntos As Single
    End Class

    Class Estadistica

    End Class

    ''' <summary>
    ''' Offset into Gene: slots GenePoolBuffer+1 to GenePoolBuffer+20 hold the species snapshot read
    ''' by both editing routines, and AsignarGenoma zeroes the counts from XnYn+1 up to this index.
    ''' </summary>
    Public GenePoolBuffer As Integer
    Public GeneEdit As Integer
    ''' <summary>
    ''' Species index given to caste-11 individuals; AsignarGenoma gives it species 1's genome and
    ''' fixed near-white/near-black colours.
    ''' </summary>
    Public GeneMorto As Integer
    Public MutanteProvisorio As Integer
    Sub AsignarGenoma()
        ' First individual index processed; the loop runs from here to XnYn inclusive, so 0
        ' includes index 0.
        Dim dMedioFondo As Integer = 0 ' 0 , 5 , 10 , 30 , 90 , 150

        Dim Yp, Xn As Short
        Dim E, G As Single

        Dim j As Integer

        For Xn = dMedioFondo To XnYn


            ' Caste-11 individuals skip genome generation and the duplicate search, and simply
            ' point at GeneMorto.
            If Individuo(Xn).CastaPresente = 11 Then
                Individuo(Xn).EspeciePresente = GeneMorto
            Else

                With Gene(Xn)
                    Dim Fx As Integer = 0
                    ' Fills slots 0 to 12. Because ComLength is set to 1 after its random draw,
                    ' each outer pass writes exactly one slot, so every slot gets its own function
                    ' draw.
                    Do While Fx < 13

                        Dim IntGene As Integer = PropiedadEntreMargenes(1, 1, 100)

                        If IntGene = 0 Then Stop

                        Dim ComLength As Integer = Int(Rnd() * (12 - Fx)) + 1
                        ComLength = 1

                        For Fy As Byte = 1 To ComLength

                            .PropiaFx(Fx) = IntGene
                            .PropiaMax(Fx) = PropiedadEntreMargenes(2, 3, 100)
                            .PropiaGrado(Fx) = PropiedadEntreMargenes(2, 4, 100)

                            Fx = Fx + 1
                            If Fx = 13 Then Exit For

                        Next

                    Loop
                    ' Slot 13 is drawn with its own second arguments (5, 7, 8) instead of the 1,
                    ' 3, 4 used for slots 0 to 12.
                    .PropiaFx(13) = PropiedadEntreMargenes(1, 5, 100)
                    .PropiaMax(13) = PropiedadEntreMargenes(2, 7, 100)
                    .PropiaGrado(13) = PropiedadEntreMargenes(2, 8, 100)
                    Fx = 0
                    ' Same scheme as the Propia arrays, now for the Ajena arrays, with Fx reset to
                    ' 0 first.
                    Do While Fx < 13

                        Dim IntGene As Integer = PropiedadEntreMargenes(1, 1, 100)

                        If IntGene = 0 Then Stop

                        Dim ComLength As Integer = Int(Rnd() * (12 - Fx)) + 1
                        ComLength = 1

                        For Fy As Byte = 1 To ComLength

                            .AjenaFx(Fx) = IntGene
                            .AjenaMax(Fx) = PropiedadEntreMargenes(2, 3, 100)
                            .AjenaGrado(Fx) = PropiedadEntreMargenes(2, 4, 100)

                            Fx = Fx + 1
                            If Fx = 13 Then Exit For

                        Next

                    Loop
                    .AjenaFx(13) = PropiedadEntreMargenes(1, 5, 100)
                    .AjenaMax(13) = PropiedadEntreMargenes(2, 7, 100)
                    .AjenaGrado(13) = PropiedadEntreMargenes(2, 8, 100)

                    .TipoBusqueda(0) = PropiedadEntreMargenes(2, 9, 100)
                    .TipoBusqueda(1) = PropiedadEntreMargenes(2, 10, 100)

                    .Profundidad = PropiedadEntreMargenes(2, 11, 100)

                    .Direccion = PropiedadEntreMargenes(4, 12, 100)

                    .EvaluaRivalDeEvaluado = PropiedadEntreMargenes(2, 13, 100)
                    ' The / operator yields a fractional result, so a draw of 50 gives Trigger 0.5
                    ' here and Racismo or Trembling 5 below.
                    .Trigger(0) = PropiedadEntreMargenes(2, 14, 100) / 100
                    .Trigger(1) = PropiedadEntreMargenes(2, 15, 100) / 100

                    .Racismo = PropiedadEntreMargenes(2, 16, 100) / 10

                    .Trembling(0) = PropiedadEntreMargenes(2, 17, 100) / 10
                    .Trembling(1) = PropiedadEntreMargenes(2, 18, 100) / 10

                    Dim ColorInt(2) As Byte
                    Dim ColorExt(2) As Byte

                    ' Int(Rnd()*254) is 0 to 253, so each channel lands in 1 to 254 and never
                    ' reaches pure 0 or 255.
                    For j = 0 To 2

                        ColorInt(j) = Int(Rnd() * 254) + 1
                        ColorExt(j) = Int(Rnd() * 254) + 1

                    Next
                    .ColorinFondo = FromArgb(ColorInt(0), ColorInt(1), ColorInt(2))
                    .ColorinFuente = FromArgb(ColorExt(0), ColorExt(1), ColorExt(2))

                    ' Rnd() is in [0,1), so Male ends true roughly half the time.
                    .Male = True
                    If Rnd() > 0.5 Then .Male = False

                    ' Until a duplicate is found, the individual is its own species, numbered by
                    ' its own index.
                    Individuo(Xn).EspeciePasada = Xn
                    Individuo(Xn).EspecieAntesDeMutar = Xn
                    Individuo(Xn).EspeciePresente = Xn


                    ' The caste depends on the modifier keys held at this moment.
                    OpcionesTeclasPoblarCastas(Xn)

                End With

                ' Scans earlier individuals in order; the first with an identical genome gives its
                ' species ids, so copies collapse onto the lowest index. Gene(Xn) itself keeps the
                ' generated genome.
                For Xi = 1 To Xn - 1

                    If MismaEspecie(Xn, Xi) = True Then
                        Individuo(Xn).EspeciePasada = Individuo(Xi).EspeciePasada
                        Individuo(Xn).EspecieAntesDeMutar = Individuo(Xi).EspecieAntesDeMutar
                        Individuo(Xn).EspeciePresente = Individuo(Xi).EspeciePresente

                        GoTo Ix
                    End If
                Next

Ix:
            End If
        Next

        ' Runs after the loop, so GeneMorto takes species 1's final genome; the colours are then
        ' overwritten to set it apart.
        CopiarGene(1, GeneMorto)

        Gene(GeneMorto).ColorinFondo = FromArgb(254, 254, 254)
        Gene(GeneMorto).ColorinFuente = FromArgb(1, 1, 1)

        For Yp = XnYn + 1 To GenePoolBuffer
            Gene(Yp).Individuos = 0
        Next

        RecuentoEspecies()


        ' Mean absolute difference of the red channel of background colours over all pairs E<G in
        ' 1..XnYn; XnYn = 4 gives N = 6 pairs. With fewer than two individuals N stays 0 and the
        ' Single division yields NaN rather than raising.
        Dim R, GV As Integer

        Dim Sum As Single
        Dim N As Integer

        Sum = 0
        N = 0

        For E = 1 To XnYn

            For G = E + 1 To XnYn

                R = Gene(E).ColorinFondo.R
                GV = Gene(G).ColorinFondo.R

                Sum = Sum + Math.Abs(R - GV)

                N = N + 1
            Next
        Next

        Sum = Sum / N

    End Sub

    ''' <summary>
    ''' Copies only the genome of snapshot slots GenePoolBuffer+1..+20 into species 1..20; the
    ''' Individuos counts used for the draw are read from the snapshot slots themselves.
    ''' </summary>
    Sub AsignarGenomaEditados()
        Dim NewSpi As Short = -1

        Dim x, m, p As Short

        For m = 1 To 20
            CopiarGene(GenePoolBuffer + m, m)
        Next

        Dim SumaProba, RandNumber As Single


        For x = 1 To XnYn

            If Individuo(x).CastaPresente = 11 Then
                Individuo(x).EspeciePresente = GeneMorto
            Else




                ' Roulette draw over counts read as percentages: with counts 30, 0, 70 and
                ' RandNumber 45, the running sum is 30 (too low), slot 2 is skipped, then 100, so
                ' species 3 is chosen.
                RandNumber = Rnd() * 100
                SumaProba = 0
                NewSpi = -1


                For p = (GenePoolBuffer + 1) To GenePoolBuffer + 20
                    SumaProba = SumaProba + Gene(p).Individuos

                    ' Skipping empty slots keeps a draw equal to the running sum, such as 0 before
                    ' any count, from selecting a species with no share.
                    If Gene(p).Individuos <> 0 Then
                        If RandNumber <= SumaProba Then
                            NewSpi = p - GenePoolBuffer
                            GoTo Hy
                        End If
                    End If
                Next
Hy:


                ' Reached only if the counts add up to less than the drawn number; the individual
                ' then falls back to species 1.
                If NewSpi = -1 Then
                    NewSpi = 1
                    Stop
                End If

                Individuo(x).EspeciePasada = NewSpi
                Individuo(x).EspecieAntesDeMutar = NewSpi
                Individuo(x).EspeciePresente = NewSpi


                OpcionesTeclasPoblarCastas(x)

            End If
        Next

        RecuentoEspecies()

        ' Shows counts for species 1 to 8 only.
        Mundo_2.lblDebug.Text = Gene(1).Individuos & " " & Gene(2).Individuos & " " & Gene(3).Individuos & " " & Gene(4).Individuos & " " & Gene(5).Individuos & " " & Gene(6).Individuos & " " & Gene(7).Individuos & " " & Gene(8).Individuos

    End Sub
    ''' <summary>
    ''' Ctrl gives a random caste 1 to 9; Shift without Ctrl leaves the caste unchanged; otherwise
    ''' caste 2. Ctrl is tested first, so Ctrl+Shift randomises.
    ''' </summary>
    Sub OpcionesTeclasPoblarCastas(N As Integer)
        If My.Computer.Keyboard.CtrlKeyDown = True Then

            Individuo(N).CastaPresente = Int(Rnd() * 9) + 1
        Else
            If My.Computer.Keyboard.ShiftKeyDown Then Exit Sub
            Individuo(N).CastaPresente = 2
        End If
    End Sub
    ''' <summary>
    ''' Turns snapshot percentages into exact head counts summing to XnYn, then spreads them over
    ''' distinct random individuals.
    ''' </summary>
    Sub AsignarGenomaEditados_New()
        Dim DiferenciaEspecies(XnYn) As Byte

        Dim SumatoriaDeIndividuos(2), MaximoDeIndividuosPorProcesar(2) As Byte
        Dim Especie As Byte
        Dim Sx, SxMax As Short
        Dim Diferencia As Integer

        Dim TotalOfIndividuos As Single

        Dim Especio As Integer

        Dim x As Short
        Dim Llega As Byte

        ' Pass 1 scans from a random start to 20 and pass 2 from 1 to start-1, compacting
        ' non-empty slots into species 1..Llega; a start of 7 visits 7..20 then 1..6, and a start
        ' of 1 leaves pass 2 empty.
        SumatoriaDeIndividuos(1) = Int(Rnd() * 20) + 1
        MaximoDeIndividuosPorProcesar(1) = 20
        SumatoriaDeIndividuos(2) = 1
        MaximoDeIndividuosPorProcesar(2) = SumatoriaDeIndividuos(1) - 1

        For p As Byte = 1 To 2

            For x = SumatoriaDeIndividuos(p) To MaximoDeIndividuosPorProcesar(p)

                If Gene(GenePoolBuffer + x).Individuos = 0 Then

                Else

                    Llega += 1
                    If Llega > 20 Then Stop

                    CopiarGene(GenePoolBuffer + x, Llega)
                    ' Rounds half up: 33% of 50 gives Int(16.5+0.5) = 17.
                    Gene(Llega).Individuos = Int(Gene(GenePoolBuffer + x).Individuos * XnYn / 100 + 0.5)

                    TotalOfIndividuos += Gene(Llega).Individuos

                End If
            Next

        Next

        ' Rounding can miss XnYn: three species at 33% of 50 each round to 17, a total of 51, so
        ' Diferencia is -1 and one species loses a member.
        Diferencia = XnYn - TotalOfIndividuos

        If Diferencia <> 0 Then
            For Sx = 1 To Math.Abs(Diferencia)

                Especie = Int(Rnd() * Llega) + 1

                ' A decrement picks only species with a nonzero count, so no count goes below
                ' zero; an increment takes any species, even when every share rounded to zero.
                Do
                    Especie += 1
                    If Especie > Llega Then Especie = 1
                Loop While Gene(Especie).Individuos = 0 And Diferencia < 0

                ' Diferencia / |Diferencia| is +1 or -1, so each of the |Diferencia| passes moves
                ' the total one step toward XnYn.
                Gene(Especie).Individuos += Diferencia / Math.Abs(Diferencia)

            Next
        End If

        ' DiferenciaEspecies marks taken individuals; a random start probes forward, wrapping from
        ' XnYn to 1. Because the adjusted counts sum to XnYn, each individual in 1..XnYn ends up
        ' with exactly one species.
        For Especio = 1 To Llega

            SxMax = Gene(Especio).Individuos


            Do While SxMax > 0
                Dim Xn As Short

                Xn = Int(Rnd() * XnYn) + 1

                Do While DiferenciaEspecies(Xn) = 1
                    Xn = Xn + 1

                    If Xn > XnYn Then Xn = 1

                Loop

                Individuo(Xn).EspeciePasada = Especio
                Individuo(Xn).EspecieAntesDeMutar = Especio
                Individuo(Xn).EspeciePresente = Especio

                SxMax -= 1

                DiferenciaEspecies(Xn) = 1

                ' With Ctrl held the caste is drawn from 1 to 11, a wider range than
                ' OpcionesTeclasPoblarCastas uses; without Ctrl it is left unchanged.
                If My.Computer.Keyboard.CtrlKeyDown = True Then

                    Individuo(Xn).CastaPresente = Int(Rnd() * 11) + 1
                End If


            Loop

        Next

        Mundo_2.lblDebug.Text = Gene(1).Individuos & " " & Gene(2).Individuos & " " & Gene(3).Individuos & " " & Gene(4).Individuos & " " & Gene(5).Individuos & " " & Gene(6).Individuos & " " & Gene(7).Individuos & " " & Gene(8).Individuos
    End Sub
    ''' <summary>
    ''' Copies by reflection whatever Especie exposes as public properties; GetProperties does not
    ''' return fields, so members declared as plain fields are not copied.
    ''' </summary>
    Sub CopiarGene_New(Source As Short, Target As Short)
        Dim TipoFuente As Type = GetType(Especie)
        Dim TipoDestino As Type = GetType(Especie)

        ' Obtener las propiedades de ambas clases
        Dim FuentePropiedades() As Reflection.PropertyInfo = TipoFuente.GetProperties()

        For Each FuentePropiedad As Reflection.PropertyInfo In FuentePropiedades
            ' Obtener la propiedad correspondiente en la clase de destino
            Dim DestinoPropiedad As Reflection.PropertyInfo = TipoDestino.GetProperty(FuentePropiedad.Name)

            ' Verificar si la propiedad existe también en la clase de destino
            If DestinoPropiedad IsNot Nothing Then
                ' Copiar el valor de la propiedad de la instancia original a la instancia de destino
                Dim Valor_ As Object = FuentePropiedad.GetValue(Gene(Source), Nothing)
                DestinoPropiedad.SetValue(Gene(Target), Valor_, Nothing)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Copies element by element into the target's existing arrays, so those arrays need at least
    ''' 14 entries. Individuos is not copied, so callers set counts separately.
    ''' </summary>
    Sub CopiarGene(Source As Short, Target As Short)

        With Gene(Target)

            Dim I As Byte
            For I = 0 To 13

                .PropiaFx(I) = Gene(Source).PropiaFx(I)
                .PropiaMax(I) = Gene(Source).PropiaMax(I)
                .PropiaGrado(I) = Gene(Source).PropiaGrado(I)
                .AjenaFx(I) = Gene(Source).AjenaFx(I)
                .AjenaMax(I) = Gene(Source).AjenaMax(I)
                .AjenaGrado(I) = Gene(Source).AjenaGrado(I)
            Next

            .TipoBusqueda(0) = Gene(Source).TipoBusqueda(0)
            .TipoBusqueda(1) = Gene(Source).TipoBusqueda(1)
            .Profundidad = Gene(Source).Profundidad
            .Direccion = Gene(Source).Direccion
            ' Tested after the copy, so a zero direction has already reached the target when
            ' execution stops.
            If Gene(Source).Direccion = 0 Then Stop

            .EvaluaRivalDeEvaluado = Gene(Source).EvaluaRivalDeEvaluado

            .Trigger(0) = Gene(Source).Trigger(0)
            .Trigger(1) = Gene(Source).Trigger(1)
            .Racismo = Gene(Source).Racismo

            .Trembling(0) = Gene(Source).Trembling(0)
            .Trembling(1) = Gene(Source).Trembling(1)

            .ColorinFondo = Gene(Source).ColorinFondo
            .ColorinFuente = Gene(Source).ColorinFuente

            .Nombre = Gene(Source).Nombre

            .Male = Gene(Source).Male

        End With


    End Sub

    ''' <summary>
    ''' Exact equality on every genome trait, including the Single ones; colours, Nombre and Male
    ''' are not compared, so genomes differing only in those count as the same species.
    ''' </summary>
    Function MismaEspecie(Esta As Short, Otra As Short) As Boolean

        With Gene(Otra)

            Dim I As Byte
            For I = 0 To 13

                If .PropiaFx(I) <> Gene(Esta).PropiaFx(I) Then Return False
                If .PropiaMax(I) <> Gene(Esta).PropiaMax(I) Then Return False
                If .PropiaGrado(I) <> Gene(Esta).PropiaGrado(I) Then Return False
                If .AjenaFx(I) <> Gene(Esta).AjenaFx(I) Then Return False
                If .AjenaMax(I) <> Gene(Esta).AjenaMax(I) Then Return False
                If .AjenaGrado(I) <> Gene(Esta).AjenaGrado(I) Then Return False

            Next

            If .TipoBusqueda(0) <> Gene(Esta).TipoBusqueda(0) Then Return False
            If .TipoBusqueda(1) <> Gene(Esta).TipoBusqueda(1) Then Return False
            If .Profundidad <> Gene(Esta).Profundidad Then Return False
            If .Direccion <> Gene(Esta).Direccion Then Return False

            If .EvaluaRivalDeEvaluado <> Gene(Esta).EvaluaRivalDeEvaluado Then Return False

            If .Trigger(0) <> Gene(Esta).Trigger(0) Then Return False
            If .Trigger(1) <> Gene(Esta).Trigger(1) Then Return False
            If .Trembling(0) <> Gene(Esta).Trembling(0) Then Return False
            If .Trembling(1) <> Gene(Esta).Trembling(1) Then Return False
            If .Racismo <> Gene(Esta).Racismo Then Return False

        End With

        Return True

    End Function

    ''' <summary>
    ''' Ten-step bounded random walk. Each step, Ego and Alter move by -5 to 5, and iMoves, fixed
    ''' for the walk, picks which two of Ego, Alter and Neutral are encoded into Atributo(1..10).
    ''' Atributo(0) is not written.
    ''' </summary>
    Private Sub PaseoMarkow(Especie As Integer, Atributo As Object)
        Dim EgoX(10), AlterX(10), NEUTRAL(10) As Single

        EgoX(0) = Int(Rnd() * 40 + 0.5) - 20
        AlterX(0) = Int(Rnd() * (20 - EgoX(0)) + 0.5)
        NEUTRAL(0) = 20 - EgoX(0) - AlterX(0)

        Dim Ego, Alter As Integer

        Dim iMoves As Single = Int(Rnd() * 6) + 1

        Dim Varia As Single

        For Fx = 1 To 10
            Varia = Int(Rnd() * 10 + 0.5) - 5

            EgoX(Fx) = EgoX(Fx - 1) + Varia

            ' An out-of-range step is reflected: previous 18 with Varia 4 gives 22, so the value
            ' becomes 18 - 8 = 10.
            If EgoX(Fx) > 20 Or EgoX(Fx) < -20 Then EgoX(Fx) = EgoX(Fx - 1) - Varia * 2

            Varia = (Int(Rnd() * 10 + 0.5) - 5)

            AlterX(Fx) = AlterX(Fx - 1) + Varia

            If AlterX(Fx) > 20 Or AlterX(Fx) < 0 Then AlterX(Fx) = AlterX(Fx - 1) - Varia * 2

            ' Caps Alter so that |Ego| + Alter stays within 20: Ego -15 and Alter 9 become Alter
            ' 5, leaving Neutral 0.
            If Math.Abs(EgoX(Fx)) + AlterX(Fx) > 20 Then AlterX(Fx) = 20 - Math.Abs(EgoX(Fx))
            NEUTRAL(Fx) = 20 - Math.Abs(EgoX(Fx)) - AlterX(Fx)

            If iMoves = 1 Then
                Ego = EgoX(Fx)
                Alter = AlterX(Fx)

            ElseIf iMoves = 2 Then
                Ego = EgoX(Fx)
                Alter = NEUTRAL(Fx)

            ElseIf iMoves = 3 Then
                Ego = AlterX(Fx)
                Alter = EgoX(Fx)

            ElseIf iMoves = 4 Then
                Ego = AlterX(Fx)
                Alter = NEUTRAL(Fx)

            ElseIf iMoves = 5 Then
                Ego = NEUTRAL(Fx)
                Alter = EgoX(Fx)

            ElseIf iMoves = 6 Then
                Ego = NEUTRAL(Fx)
                Alter = AlterX(Fx)
            End If

            Dim Neg As Integer = 0
            ' A negative Ego is encoded by adding MaxFx; FuncionesConOrden reads the sign back
            ' with Fc > MaxFx.
            If EgoX(Fx) < 0 Then Neg = MaxFx
            Atributo(Fx) = EgoAlter_to_Fx(Math.Abs(Ego), Math.Abs(Alter)) + Neg


        Next

    End Sub
    ''' <summary>
    ''' Decodes PropiaFx slots 0 to 10 into Ego, Alter and Neutral parts and finds the slot holding
    ''' the largest part, keeping the first on ties. It then rewrites the slots as a straight rise
    ''' from slot 0 to that peak and a straight fall to slot 10. Values are rounded to twentieths
    ''' and re-encoded; slots 11 to 13 are untouched.
    ''' </summary>
    Sub FuncionesConOrden(Especie As Integer)  'Funciones ordenadas de manera talque sean Continuas.


        Dim EgoX(10), EgoY(10), NEUTRAL(10) As Single

        Dim Sum(10, 2) As Single

        ' Starting at -2 lets a peak be recorded even when every decoded value is negative, as
        ' long as it exceeds -2.
        Dim d As Single = -2


        Dim Ego_, PQV, Neg, Fxx, Fx, MaxCoord, mM As Integer
        Dim Fc As Integer
        For Fx = 0 To 10
            Fc = Gene(Especie).PropiaFx(Fx)

            Neg = 1
            If Fc > MaxFx Then Neg = -1
            EgoX(Fx) = Fx_to_EgoAlter(Fc, 0) * Neg
            If EgoX(Fx) > d Then
                d = EgoX(Fx)
                PQV = 0
                MaxCoord = Fx
            End If

            EgoY(Fx) = Fx_to_EgoAlter(Fc, 1) * Neg
            If EgoY(Fx) > d Then
                d = EgoY(Fx)
                PQV = 1
                MaxCoord = Fx
            End If

            NEUTRAL(Fx) = (1 - Math.Abs(EgoX(Fx)) - Math.Abs(EgoY(Fx))) * Neg
            If NEUTRAL(Fx) > d Then
                d = NEUTRAL(Fx)
                PQV = 2
                MaxCoord = Fx
            End If


        Next
        ' These guards skip a segment when the peak sits at slot 0 or 10 and keep the divisions by
        ' MaxCoord and 10-MaxCoord nonzero. With a peak at 4, slot 2 gets EgoX(0) +
        ' (EgoX(4)-EgoX(0))*0.5.
        If MaxCoord > 0 Then

            For Fxx = 0 To MaxCoord 'Asciende
                EgoX(Fxx) = EgoX(0) + (EgoX(MaxCoord) - EgoX(0)) * (Fxx / MaxCoord)
                EgoX(Fxx) = (Math.Round(EgoX(Fxx) * 20)) / 20

                EgoY(Fxx) = EgoY(0) + (EgoY(MaxCoord) - EgoY(0)) * (Fxx / MaxCoord)
                EgoY(Fxx) = Math.Round(EgoY(Fxx) * 20) / 20

                Neg = 0
                If EgoX(Fxx) < 0 Then Neg = 1

                ' Fractions are scaled back to the 0..20 integer scale; EgoX -0.35 gives Neg 1 and
                ' an Ego of 7.
                Fc = EgoAlter_to_Fx(Math.Abs(EgoX(Fxx)) * 20, Math.Abs(EgoY(Fxx)) * 20) + (Neg * MaxFx)
                Gene(Especie).PropiaFx(Fxx) = Fc
            Next
        End If

        If MaxCoord < 10 Then
            For Fxx = MaxCoord + 1 To 10 'Descendiendo
                EgoX(Fxx) = EgoX(MaxCoord) + (EgoX(10) - EgoX(MaxCoord)) * ((Fxx - MaxCoord) / (10 - MaxCoord))
                EgoX(Fxx) = Math.Round(EgoX(Fxx) * 20) / 20


                EgoY(Fxx) = EgoY(MaxCoord) + (EgoY(10) - EgoY(MaxCoord)) * ((Fxx - MaxCoord) / (10 - MaxCoord))
                EgoY(Fxx) = Math.Round(EgoY(Fxx) * 20) / 20

                Neg = 0
                If EgoX(Fxx) < 0 Then Neg = 1

                Fc = EgoAlter_to_Fx(Math.Abs(EgoX(Fxx)) * 20, Math.Abs(EgoY(Fxx)) * 20) + (Neg * MaxFx)
                Gene(Especie).PropiaFx(Fxx) = Fc
            Next
        End If

    End Sub
End Module
