''' <summary>
''' Applies random mutations to a population of XnYn individuals, each of which points at a species
''' gene in the pool Gene(1..GenePoolBuffer), and counts the results per generation. Mutar builds
''' each mutated gene in the scratch slot MutanteProvisorio. It then either moves the individual
''' onto an existing matching species or copies the new gene into the first pool slot whose
''' Individuos count is 0. Because a slot counts as free only when its count is 0, the true counts
''' from RecuentoEspecies decide which slots Mutar may overwrite. RecuentoEspecies also keeps a
''' top-30 species ranking per generation, and RecuentoCastas tallies individuals per caste.
''' </summary>
Module Mutaciones

    ''' <summary>
    ''' Log of the mutations made by the last Mutar call, in rows 1 to 100. Column 0 holds the
    ''' individual's index and column 1 holds the mutation code; column 1 stays 0 in limited mode.
    ''' </summary>
    Public Mutantes(100, 1) As Short
    Public MargenMutacion(1, 13) As Integer

    ''' <summary>
    ''' Rate is the chance, from 0 to 1, that each living individual mutates. At most 100 mutations
    ''' are made per call.
    ''' </summary>
    Public Sub Mutar(ByVal Rate As Single)
        Dim i As Integer
        Dim con As Byte = 0

        ' Clears the log so that rows beyond this call's last mutation read as zero.
        ReDim Mutantes(100, 1)

        Dim Desde(2), Hasta(2) As Integer
        ' The scan starts at a random individual and wraps around, so the 100-mutation cap does
        ' not always favour low indices.
        Desde(1) = Int(Rnd() * XnYn) + 1
        Hasta(1) = XnYn
        Desde(2) = 1
        ' Example: with XnYn = 50 and Desde(1) = 31, the scan covers 31 to 50 and then 1 to 30.
        ' With Desde(1) = 1, the second range is 1 to 0 and is skipped.
        Hasta(2) = Desde(1) - 1

        For j = 1 To 2
            For i = Desde(j) To Hasta(j)
                If Rnd() < Rate Then
                    'Si el que se va a mutar es un voidi, da paso al siguiente


                    If Individuo(i).EspeciePresente = GeneMorto Then GoTo Muerto

                    ' The counter is only raised after the dead-species check, so skipped
                    ' individuals do not use up the cap.
                    con = con + 1
                    ' The 101st selected individual ends the whole call, and any individuals not
                    ' yet scanned are left untouched.
                    If con > 100 Then Exit Sub

                    Mutantes(con, 0) = i 'Qque es capitán, y quien su mutante?

                    If Mundo_2.chkMutacionLimitada.Checked Then
                        ' k2 is from 1 to 8, so the new gene is a copy of one of the eight slots
                        ' stored just past the pool.
                        Dim k2 As Integer = Int(Rnd() * 8) + 1
                        CopiarGene(GenoType.GenePoolBuffer + k2, GenoType.MutanteProvisorio)
                    Else


                        GenoType.CopiarGene(Individuo(i).EspeciePresente, GenoType.MutanteProvisorio)

                        ' The code is from 0 to 97 and picks exactly one trait to change, so Case
                        ' Is > 97 cannot be reached.
                        Dim infoMutacion As Single = Int(Rnd() * 98)
                        Mutantes(con, 1) = infoMutacion

                        With Gene(MutanteProvisorio)

                            Select Case infoMutacion
                                Case 0 To 77
                                    ' The codes 0 to 77 cover six traits times thirteen
                                    ' directions. For example, code 40 gives penal 3 and sentido
                                    ' 1, so AjenaFx(1) changes.
                                    Dim penal As Integer = Int(infoMutacion / 13)
                                    Dim sentido As Integer = infoMutacion Mod 13
                                    Select Case penal
                                        Case 0 'Castigo Propio
                                            .PropiaFx(sentido) = Margenes_Genes_22_9.PropiedadEntreMargenes(1, 1, 100)
                                        Case 1 'Máximo de experiencia bajo efecto del Castigo Propio
                                            .PropiaMax(sentido) = Margenes_Genes_22_9.PropiedadEntreMargenes(2, 3, .PropiaMax(sentido))
                                        Case 2 'Overgrade bajo el efecto del Castigo Propio
                                            .PropiaGrado(sentido) = Margenes_Genes_22_9.PropiedadEntreMargenes(2, 4, 100)

                                        Case 3 'Castigo Foráneo
                                            .AjenaFx(sentido) = Margenes_Genes_22_9.PropiedadEntreMargenes(1, 1, 100)
                                        Case 4 'Máximo de Experiencia bajo efecto del Castigo Foráneo
                                            .AjenaMax(sentido) = Margenes_Genes_22_9.PropiedadEntreMargenes(2, 3, .AjenaMax(sentido))
                                        Case 5 'Overgrade bajo efecto del Castigo Foráneo
                                            .AjenaGrado(sentido) = Margenes_Genes_22_9.PropiedadEntreMargenes(2, 4, 100)
                                    End Select

                                ' Direction slot 13 is kept apart from directions 0 to 12 and uses
                                ' its own margin rows 5, 7 and 8.
                                Case 78 To 83 'El propio y foraneo especiales
                                    Dim penal As Integer = infoMutacion - 78
                                    Select Case penal
                                        Case 0 'Castigo Propio
                                            .PropiaFx(13) = Margenes_Genes_22_9.PropiedadEntreMargenes(1, 5, 100)
                                        Case 1 'Máximo de experiencia bajo efecto del Castigo Propio
                                            .PropiaMax(13) = Margenes_Genes_22_9.PropiedadEntreMargenes(2, 7, .PropiaMax(13))
                                        Case 2 'Overgrade bajo el efecto del Castigo Propio
                                            .PropiaGrado(13) = Margenes_Genes_22_9.PropiedadEntreMargenes(2, 8, 100)

                                        Case 3 'Castigo Foráneo
                                            .AjenaFx(13) = Margenes_Genes_22_9.PropiedadEntreMargenes(1, 5, 100)
                                        Case 4 'Máximo de Experiencia bajo efecto del Castigo Foráneo
                                            .AjenaMax(13) = Margenes_Genes_22_9.PropiedadEntreMargenes(2, 7, .AjenaMax(13))
                                        Case 5 'Overgrade bajo efecto del Castigo Foráneo
                                            .AjenaGrado(13) = Margenes_Genes_22_9.PropiedadEntreMargenes(2, 8, 100)
                                    End Select

                                Case 84 'Tipo de búsqueda
                                    .TipoBusqueda(0) = Margenes_Genes_22_9.PropiedadEntreMargenes(2, 9, 100)
                                Case 85 'Tipo de Trampas
                                    .TipoBusqueda(1) = Margenes_Genes_22_9.PropiedadEntreMargenes(2, 10, 100)
                                Case 86 'Profundidad
                                    .Profundidad = Margenes_Genes_22_9.PropiedadEntreMargenes(2, 11, 100)
                                Case 87 'Dirección
                                    .Direccion = Margenes_Genes_22_9.PropiedadEntreMargenes(4, 12, .Direccion)
                                Case 88 ' Evalúa al rival
                                    .EvaluaRivalDeEvaluado = Margenes_Genes_22_9.PropiedadEntreMargenes(2, 13, .EvaluaRivalDeEvaluado)
                                Case 89 ' Trigger 1
                                    ' Both trigger values are stored as a hundredth of the raw
                                    ' value, and Racismo and Trembling as a tenth.
                                    .Trigger(0) = Margenes_Genes_22_9.PropiedadEntreMargenes(2, 14, 100) / 100
                                Case 90 ' Trigger 2
                                    .Trigger(1) = Margenes_Genes_22_9.PropiedadEntreMargenes(2, 15, 100) / 100

                                Case 91 ' Racismo
                                    .Racismo = Margenes_Genes_22_9.PropiedadEntreMargenes(2, 16, 100) / 10
                                Case 92 To 94 ' Color del Colorín
                                    Dim colores() As Byte = New Byte() {.ColorinFuente.R, .ColorinFuente.G, .ColorinFuente.B}
                                    ' Only one channel is replaced, by a value from 1 to 254. For
                                    ' example, code 93 changes green.
                                    colores(infoMutacion - 92) = Int(Rnd() * 254) + 1
                                    .ColorinFuente = Color.FromArgb(colores(0), colores(1), colores(2))
                                Case 95 ' Sexo
                                    ' A sex mutation always flips the current value.
                                    If .Male Then
                                        .Male = False
                                    Else
                                        .Male = True
                                    End If
                                Case 96 ' Temblor de Dedos
                                    .Trembling(0) = Margenes_Genes_22_9.PropiedadEntreMargenes(2, 17, 100) / 10
                                Case 97
                                    .Trembling(1) = Margenes_Genes_22_9.PropiedadEntreMargenes(2, 18, 100) / 10

                                Case Is > 97
                                    Stop
                            End Select

                        End With

                    End If

                    ' Stays True unless the mutated gene matches a species already in the pool.
                    Dim SecuestroEspecies As Boolean = True

                    ' The first matching slot wins, so duplicates later in the pool are never
                    ' chosen.
                    For g = 1 To GenePoolBuffer 'Esta rutina es nueva, 09-08-09 01:44
                        If MismaEspecie(MutanteProvisorio, g) Then
                            Individuo(i).EspeciePresente = g
                            ' The count is set to 1, not raised, which marks the slot occupied for
                            ' later free-slot searches. RecuentoEspecies recomputes the real
                            ' totals.
                            Gene(g).Individuos = 1
                            SecuestroEspecies = False
                            Exit For
                        End If
                    Next

                    If SecuestroEspecies Then

                        'Esta especie es nueva, hay que trasladarla a la gene pool
                        Dim g As Short
                        ' Finds the first slot with no individuals. If there is none, g ends at
                        ' GenePoolBuffer + 1 and the Stop below halts.
                        For g = 1 To GenePoolBuffer
                            If Gene(g).Individuos = 0 Then Exit For
                        Next
                        If g > GenePoolBuffer Then Stop
                        CopiarGene(MutanteProvisorio, g)

                        If Mundo_2.chkMutacionLimitada.Checked = False Then
                            Dim rgb(2) As Integer
                            rgb(0) = Gene(g).ColorinFondo.R
                            rgb(1) = Gene(g).ColorinFondo.G
                            rgb(2) = Gene(g).ColorinFondo.B
                            ' Two different background channels are redrawn. gun picks one, and
                            ' the next one is chosen with wrap-around; for example, gun = 2
                            ' changes blue and then red.
                            Dim gun As Integer = Int(Rnd() * 3)
                            rgb(gun) = Int(Rnd() * 254) + 1
                            gun = gun + 1
                            If gun = 3 Then gun = 0
                            rgb(gun) = Int(Rnd() * 254) + 1
                            Gene(g).ColorinFondo = Color.FromArgb(rgb(0), rgb(1), rgb(2))
                        End If

                        Individuo(i).EspeciePresente = g
                        Gene(g).Individuos = 1
                    End If

                End If
' A skipped dead individual lands here and moves on to the next index.
Muerto:
            Next
        Next

    End Sub

    ''' <summary>
    ''' Adds to Cuota without clearing it first, so a generation's caste counts are right only if
    ''' those entries start at zero.
    ''' </summary>
    Sub RecuentoCastas()

        Dim casta As Short
        For i As Short = 1 To XnYn
            casta = Individuo(i).CastaPresente
            Cuota(Generacion, casta, 2) = Cuota(Generacion, casta, 2) + 1
        Next

    End Sub

    Sub RecuentoEspecies()

        For i As Short = 1 To GenePoolBuffer
            ' Resets every pool count first, so the totals come only from the current individuals.
            Gene(i).Individuos = 0
        Next

        Dim especie As Short
        For i As Short = 1 To XnYn
            especie = Individuo(i).EspeciePresente
            ' Each individual adds one to the species it points at.
            Gene(especie).Individuos = Gene(especie).Individuos + 1
        Next

        Dim con As Long
        For i As Short = 1 To GenePoolBuffer
            ' Inserts the species at the first rank whose stored count it strictly exceeds. Ties
            ' keep the earlier species ahead, and a species with 0 individuals never enters a rank
            ' that still holds 0.
            For con = 1 To 30
                If Gene(i).Individuos > Recuento(Generacion, con, 1) Then

                    ' Shifts ranks con to 29 down by one and drops the old rank 30. When con is
                    ' 30, nothing shifts.
                    For o As Short = 30 To con + 1 Step -1
                        Recuento(Generacion, o, 0) = Recuento(Generacion, o - 1, 0)
                        Recuento(Generacion, o, 1) = Recuento(Generacion, o - 1, 1)
                    Next o

                    ' Example: with stored counts 50, 20, 0, a species with 30 individuals takes
                    ' rank 2 and the 20 moves to rank 3.
                    Recuento(Generacion, CInt(con), 0) = i
                    Recuento(Generacion, CInt(con), 1) = Gene(i).Individuos
                    Exit For
                End If
            Next
        Next


    End Sub

End Module
