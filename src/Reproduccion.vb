''' <summary>
''' Picks, for each individual, a parent whose past species it inherits, by one of four rules: the
''' best score in the 5x5 neighbourhood, a score-weighted roulette over the neighbourhood's species
''' classes, the best species average in the neighbourhood, or a score-weighted roulette over the
''' whole population. Every rule first resets the individual to GeneMorto with Padre 0. It then
''' writes the parent's species into EspecieAntesDeMutar and EspeciePresente, and also CastaPresente
''' when chkCopiarCastaPadres is checked. The three neighbourhood rules read candidates from
''' Vecindario (flag at index 2, individual number at index 0), skip caste 11, and filter by
''' MinimoParaReproducir and the CastasCopiables bits. Species are read only from EspeciePasada, so
''' sweep order never changes the inherited species, but a copied CastaPresente is visible to
''' individuals processed later.
''' </summary>
Module Reproduccion

    ''' <summary>
    ''' Deterministic rule: the individual keeps or copies whichever candidate (itself or a
    ''' neighbour) has the highest Puntos, divided by games played from Historial when
    ''' chkDivideJugadas is checked.
    ''' </summary>
    Public Sub ReglaMaxiMax()

        'Regla de copia simple 30 Junio 2016
        Dim PuntosDivididos As Integer = 0
        Dim PadreMadre As Byte
        Dim AumentoPuntuacion As Single
        Dim MiPadre As Short
        Dim MaxPuntos, MiAumento As Single
        Dim TopPadre As Short
        For Persona As Integer = 1 To Variables_Globales.XnYn

            'Excepcion de reproduccion.
            If GenoType.Individuo(Persona).CastaPresente = 11 Then Continue For

            ' MiPadre = Persona together with Padre = 0 means no candidate has been accepted yet;
            ' if that pair survives the search, the individual stays GeneMorto.
            MiPadre = Persona
            GenoType.Individuo(Persona).Padre = 0
            GenoType.Individuo(Persona).EspecieAntesDeMutar = GenoType.GeneMorto
            GenoType.Individuo(Persona).EspeciePresente = GenoType.GeneMorto
            PuntosDivididos = 1

            'Para evitar la indeterminacion (Division por 0)
            If Mundo_2.chkDivideJugadas.Checked = True Then PuntosDivididos = Variables_Globales.Historial(Persona, 0, 0)
            ' A zero count from Historial falls back to 1, so an individual with no recorded games
            ' is scored by its raw Puntos.
            If PuntosDivididos = 0 Then PuntosDivididos = 1
            MaxPuntos = -1


            ' Cell (2,2) is the centre of the 5x5 window; when it is occupied, the individual's
            ' own score becomes the bar neighbours must beat, but only if that score reaches
            ' MinimoParaReproducir.
            If Variables_Globales.Vecindario(Persona, 2, 2, 2) <> 0 Then
                'Asigno maximo puntos propios, para no autocopiar
                'El aumento para encontrar un 0.500 de efectividad es: Puntos que debe tener el sujeto en relación de los puntos promedio.
                MiAumento = Math.Round(GenoType.Individuo(Persona).Puntos / PuntosDivididos, 2)

                If GenoType.Individuo(Persona).Puntos >= Variables_Globales.MinimoParaReproducir Then

                    MaxPuntos = MiAumento
                    GenoType.Individuo(Persona).Padre = Persona
                End If
            End If

            'Buscamos al Mejor
            For PadreX As Integer = 0 To 4
                For PadreY As Integer = 0 To 4
                    ' Neighbours are scanned row by row over x then y, skipping the centre, dead
                    ' species and scores under the minimum.
                    If Variables_Globales.Vecindario(Persona, PadreX, PadreY, 2) <> 0 Then
                        If PadreX = 2 AndAlso PadreY = 2 Then Continue For
                        TopPadre = Variables_Globales.Vecindario(Persona, PadreX, PadreY, 0)
                        If GenoType.Individuo(TopPadre).EspeciePasada = GenoType.GeneMorto Then Continue For
                        'Considere solo una maxima puntuación para aumentar la elitización???
                        'Exclusion indicando con "Puntos" 0 en el ranking de puntuaciones
                        If GenoType.Individuo(TopPadre).Puntos < Variables_Globales.MinimoParaReproducir Then Continue For

                        'Verificamos qué caracteres puede copiar
                        'Como se obtienen las casta presente ???
                        If GenoType.Individuo(Persona).CastaPresente = GenoType.Individuo(TopPadre).CastaPresente Then
                            ' Exactly one of the three caste comparisons is true, so PadreMadre is
                            ' always overwritten for each neighbour: bit 1 allows copying equal
                            ' castes, bit 2 lower castes, bit 4 higher castes.
                            PadreMadre = Module1.CastasCopiables And 1
                        End If

                        If GenoType.Individuo(Persona).CastaPresente > GenoType.Individuo(TopPadre).CastaPresente Then
                            PadreMadre = Module1.CastasCopiables And 2
                        End If

                        If GenoType.Individuo(Persona).CastaPresente < GenoType.Individuo(TopPadre).CastaPresente Then
                            PadreMadre = Module1.CastasCopiables And 4
                        End If

                        If PadreMadre Then
                            PuntosDivididos = 1
                            'Para evitar la indeterminacion (Division por 0)
                            If Mundo_2.chkDivideJugadas.Checked = True Then PuntosDivididos = Variables_Globales.Historial(TopPadre, 0, 0)
                            If PuntosDivididos = 0 Then PuntosDivididos = 1
                            'El aumento para encontrar un 0.500 de efectividad es: Puntos que debe tener el sujeto en relación de los puntos promedio.
                            AumentoPuntuacion = GenoType.Individuo(TopPadre).Puntos / PuntosDivididos
                            ' Strictly greater means ties keep the earlier candidate. For example,
                            ' own 12 points over 4 games gives 3.00, and a neighbour with 20 over
                            ' 5 gives 4.0, which replaces it.
                            If AumentoPuntuacion > MaxPuntos Then

                                MaxPuntos = AumentoPuntuacion
                                MiPadre = TopPadre
                                GenoType.Individuo(Persona).Padre = MiPadre

                            End If
                        End If
                    End If
                Next
            Next

            If MiPadre = 0 Then
                Stop
            End If

            ' With Padre = Persona (self chosen), this goes to the Else and re-copies the
            ' individual's own EspeciePasada.
            If GenoType.Individuo(Persona).Padre = 0 And MiPadre = Persona Then
            Else
                GenoType.Individuo(Persona).Padre = MiPadre
                GenoType.Individuo(Persona).EspecieAntesDeMutar = GenoType.Individuo(MiPadre).EspeciePasada
                GenoType.Individuo(Persona).EspeciePresente = GenoType.Individuo(MiPadre).EspeciePasada
                'CastaPresente
                If Mundo_2.chkCopiarCastaPadres.Checked = True Then
                    GenoType.Individuo(Persona).CastaPresente = GenoType.Individuo(MiPadre).CastaPresente
                End If
            End If

        Next Persona
    End Sub
    ''' <summary>
    ''' Roulette rule: neighbours are grouped by past species, and one group is drawn with a weight
    ''' built from the group's total points, its size and CoefRepDyn.
    ''' </summary>
    Public Sub ReplicatorDynamics()

        'Esta rutina es compleja y requiere una poco más de explicación
        'Definicio de variable
        Dim RDP(25, 3) As Single
        Dim TotalPuntos As Integer
        Dim PadreX As Short
        Dim Opciones As Byte
        Dim ClasesPadres As Byte
        Dim ActualizarPromedio As Byte
        Dim OtroPadre As Long
        Dim Desechar() As Byte
        Dim jj As Byte
        For Persona As Long = 1 To Variables_Globales.XnYn

            'Excepcion de reproduccion.
            If GenoType.Individuo(Persona).CastaPresente = 11 Then Continue For

            PadreX = Persona
            GenoType.Individuo(Persona).Padre = 0
            GenoType.Individuo(Persona).EspecieAntesDeMutar = GenoType.GeneMorto
            GenoType.Individuo(Persona).EspeciePresente = GenoType.GeneMorto
            ' Desechar is rebuilt zeroed for each individual and marks neighbours already tallied,
            ' so a neighbour present in more than one cell counts once.
            ReDim Desechar(Variables_Globales.XnYn)

            ' RDP rows 1..ClasesPadres hold species, member count, summed Puntos and the first
            ' member found; the array is not cleared between individuals, but rows above
            ' ClasesPadres are never read. The centre cell is not skipped here, so the individual
            ' can join its own species group.
            ClasesPadres = 0
            TotalPuntos = 0
            For x As Byte = 0 To 4
                For y As Byte = 0 To 4
                    If Variables_Globales.Vecindario(Persona, x, y, 2) Then
                        ActualizarPromedio = 1
                        OtroPadre = Variables_Globales.Vecindario(Persona, x, y, 0)

                        'Excepcion de copia de especie muerta
                        If GenoType.Individuo(OtroPadre).EspeciePasada = GenoType.GeneMorto Then Continue For

                        'Verificamos qué caracteres puede copiar
                        'Como obtener la casta presente de la especie???
                        If GenoType.Individuo(Persona).CastaPresente = GenoType.Individuo(OtroPadre).CastaPresente Then
                            Opciones = Module1.CastasCopiables And 1
                        End If

                        If GenoType.Individuo(Persona).CastaPresente > GenoType.Individuo(OtroPadre).CastaPresente Then
                            Opciones = Module1.CastasCopiables And 2
                        End If

                        If GenoType.Individuo(Persona).CastaPresente < GenoType.Individuo(OtroPadre).CastaPresente Then
                            Opciones = Module1.CastasCopiables And 4
                        End If


                        ' This check runs after the dead-species test, so dead neighbours are
                        ' never marked.
                        If Desechar(OtroPadre) Then Continue For

                        If Opciones Then
                            'Procesar
                            For jj = 1 To ClasesPadres
                                ' A neighbour whose species already has a row adds to that row's
                                ' count and points; otherwise ActualizarPromedio stays 1 and a new
                                ' row opens.
                                If RDP(jj, 0) = GenoType.Individuo(OtroPadre).EspeciePasada Then
                                    RDP(jj, 1) = RDP(jj, 1) + 1
                                    RDP(jj, 2) = RDP(jj, 2) + GenoType.Individuo(OtroPadre).Puntos
                                    ActualizarPromedio = 0
                                    Exit For
                                End If
                            Next jj

                            If ActualizarPromedio Then
                                ClasesPadres = ClasesPadres + 1
                                RDP(ClasesPadres, 0) = GenoType.Individuo(OtroPadre).EspeciePasada
                                RDP(ClasesPadres, 1) = 1
                                RDP(ClasesPadres, 2) = GenoType.Individuo(OtroPadre).Puntos
                                RDP(ClasesPadres, 3) = OtroPadre
                            End If
                            Desechar(OtroPadre) = 1
                        End If

                    End If
                Next y
            Next x

            ' Dim with bounds inside the loop creates zeroed arrays for every individual, so
            ' cumulative weights start from 0.
            Dim Selector(1, 25) As Single
            Dim SelectorC(25) As Single
            'Replicator Dynamics Puro.
            For p As Byte = 1 To ClasesPadres
                'Excepcion de ajuste por minimo permitido
                If RDP(p, 2) < Variables_Globales.MinimoParaReproducir Then Continue For
                'NewRD = -(Xf/Ni)**AlphaB + Xf**Coef_Replicador/Ni
                SelectorC(0) = SelectorC(0) + Math.Round((RDP(p, 2)), 4)
                ' Only groups whose total points reach MinimoParaReproducir enter the population
                ' mean computed next.
                TotalPuntos = TotalPuntos + RDP(p, 1)
            Next p

            ' SelectorC(0) becomes (eligible points / eligible members) ^ CoefRepDyn, the
            ' reference each group's average is compared to.
            SelectorC(0) = Math.Round((SelectorC(0) / TotalPuntos) ^ Module1.CoefRepDyn, 4)


            For p As Byte = 1 To ClasesPadres
                'Excepcion de ajuste por minimo permitido
                If RDP(p, 2) < Variables_Globales.MinimoParaReproducir Then
                    ' An ineligible group repeats the previous cumulative value, giving it zero
                    ' width on the wheel; with no eligible group every bound is 0, no parent is
                    ' drawn, and the individual stays GeneMorto.
                    Selector(0, p) = Selector(0, p - 1)
                    Continue For
                End If
                'NewRD = -(Xf/Ni)**AlphaB + Xf**Coef_Replicador/Ni
                SelectorC(p) = (RDP(p, 2) / RDP(p, 1)) ^ Module1.CoefRepDyn
                ' Weight = ((group average ^ C / reference) ^ C) * members. With C = 1, groups A
                ' (2 members, 10 points) and B (1 member, 2 points) give a mean of 4, weights 2.5
                ' and 0.5, cumulative bounds 2.5 and 3.0.
                Selector(0, p) = Selector(0, p - 1) + Math.Round((((SelectorC(p) / SelectorC(0)) ^ Module1.CoefRepDyn) * RDP(p, 1)), 4)
                Selector(1, p) = RDP(p, 3)
            Next p


            ' CMax is uniform in [0, total weight); in the example, values under 2.5 pick A
            ' (chance 5/6) and the rest pick B.
            Dim CMax As Single = Math.Round((Rnd() * Selector(0, ClasesPadres)), 4)

            For l As Integer = 1 To ClasesPadres
                ' The strict test finds the first bound above CMax; zero-width groups share the
                ' previous bound and are never picked.
                If CMax < Selector(0, l) Then
                    PadreX = Selector(1, l)
                    GenoType.Individuo(Persona).Padre = PadreX
                    Exit For
                End If
            Next l

            If GenoType.Individuo(Persona).Padre = 0 And PadreX = Persona Then
            Else
                GenoType.Individuo(Persona).Padre = PadreX
                GenoType.Individuo(Persona).EspecieAntesDeMutar = GenoType.Individuo(PadreX).EspeciePasada
                GenoType.Individuo(Persona).EspeciePresente = GenoType.Individuo(PadreX).EspeciePasada
                'CastaPresente
                If Mundo_2.chkCopiarCastaPadres.Checked = True Then
                    GenoType.Individuo(Persona).CastaPresente = GenoType.Individuo(PadreX).CastaPresente
                End If
            End If
        Next Persona

    End Sub

    ''' <summary>
    ''' Deterministic rule on the same species tally as ReplicatorDynamics: the group with the
    ''' highest average points wins, and its species is written directly.
    ''' </summary>
    Public Sub MejorPromedio()

        Dim Prmd As Single
        Dim MejorC As Single
        Dim PadreX As Short
        Dim ClasesPadres As Byte
        Dim MejorClase As Short
        Dim Opciones As Byte
        Dim RDP(25, 3) As Single
        Dim Top As Byte
        Dim OtroPadre As Long
        Dim ActualizarPromedio As Byte
        Dim Desechar() As Byte

        For Persona As Long = 1 To Variables_Globales.XnYn

            'Excepcion de reproduccion.
            If GenoType.Individuo(Persona).CastaPresente = 11 Then Continue For

            PadreX = Persona
            GenoType.Individuo(Persona).Padre = 0
            GenoType.Individuo(Persona).EspecieAntesDeMutar = GenoType.GeneMorto
            GenoType.Individuo(Persona).EspeciePresente = GenoType.GeneMorto
            ReDim Desechar(Variables_Globales.XnYn)

            'Evalua sus vecinos, y en funcion de los criterios reproduce
            ClasesPadres = 0
            For x As Byte = 0 To 4
                For y As Byte = 0 To 4
                    If Variables_Globales.Vecindario(Persona, x, y, 2) Then
                        ActualizarPromedio = 1
                        OtroPadre = Variables_Globales.Vecindario(Persona, x, y, 0)

                        'Excepcion de copia de especie muerta
                        If GenoType.Individuo(OtroPadre).EspeciePasada = GenoType.GeneMorto Then Continue For

                        'Verificamos qué caracteres puede copiar
                        'As copia de la casta presente con la pasada??? La misma indicación ???
                        If GenoType.Individuo(Persona).CastaPresente = GenoType.Individuo(OtroPadre).CastaPresente Then
                            Opciones = Module1.CastasCopiables And 1
                        End If

                        If GenoType.Individuo(Persona).CastaPresente > GenoType.Individuo(OtroPadre).CastaPresente Then
                            Opciones = Module1.CastasCopiables And 2
                        End If

                        If GenoType.Individuo(Persona).CastaPresente < GenoType.Individuo(OtroPadre).CastaPresente Then
                            Opciones = Module1.CastasCopiables And 4
                        End If

                        If Desechar(OtroPadre) Then Continue For

                        If Opciones Then
                            'Procesar
                            For Top = 1 To ClasesPadres
                                If RDP(Top, 0) = GenoType.Individuo(OtroPadre).EspeciePasada Then
                                    RDP(Top, 1) = RDP(Top, 1) + 1
                                    RDP(Top, 2) = RDP(Top, 2) + GenoType.Individuo(OtroPadre).Puntos
                                    ActualizarPromedio = 0
                                    Exit For
                                End If
                            Next Top

                            If ActualizarPromedio Then
                                ClasesPadres = ClasesPadres + 1
                                RDP(ClasesPadres, 0) = GenoType.Individuo(OtroPadre).EspeciePasada
                                RDP(ClasesPadres, 1) = 1
                                RDP(ClasesPadres, 2) = GenoType.Individuo(OtroPadre).Puntos
                                RDP(ClasesPadres, 3) = OtroPadre
                            End If
                            Desechar(OtroPadre) = 1
                        End If
                    End If
                Next y
            Next x


            'Promedios  ()
            MejorC = -1
            Prmd = 0
            For Top = 1 To ClasesPadres
                'Excepcion de ajuste por minimo permitido
                Prmd = Math.Round(RDP(Top, 2) / RDP(Top, 1), 2)
                ' Averages are rounded to 2 decimals; ties keep the first group found, and
                ' averages under MinimoParaReproducir are skipped. Here the minimum applies to the
                ' average, not to the group total.
                If Prmd > MejorC Then
                    If Prmd < Variables_Globales.MinimoParaReproducir Then Continue For
                    MejorClase = RDP(Top, 0)
                    PadreX = RDP(Top, 3)
                    MejorC = Prmd
                    GenoType.Individuo(Persona).Padre = PadreX
                End If
            Next Top

            If GenoType.Individuo(Persona).Padre = 0 And PadreX = Persona Then
            Else
                GenoType.Individuo(Persona).Padre = PadreX
                ' MejorClase is only reached here after a group was accepted for this individual,
                ' so a value from an earlier individual is never used.
                GenoType.Individuo(Persona).EspecieAntesDeMutar = MejorClase
                GenoType.Individuo(Persona).EspeciePresente = MejorClase
                'CastaPresente
                If Mundo_2.chkCopiarCastaPadres.Checked = True Then
                    GenoType.Individuo(Persona).CastaPresente = GenoType.Individuo(PadreX).CastaPresente
                End If
            End If
        Next Persona

    End Sub

    ''' <summary>
    ''' Population-wide roulette: every individual, caste 11 included, draws a parent from all
    ''' individuals with positive points, with chances proportional to Puntos.
    ''' </summary>
    Public Sub ReplicatorDynamics_Global()

        Dim Inicio() As Byte
        ReDim Inicio(Variables_Globales.XnYn)
        Dim PadreX As Short
        Dim Z(1, Variables_Globales.XnYn) As Single

        Dim Lj As Single
        Dim ChangoChancho As Integer
        If Inicio(1) = 1 Then Stop
        Dim NPw As Integer
        NPw = 0
        'Produced Array
        For Persona As Long = 1 To Variables_Globales.XnYn
            ' The filter uses points rounded to 2 decimals, but the unrounded Puntos are
            ' accumulated. Z(0, k) holds the running total and Z(1, k) the individual it belongs
            ' to.
            If Math.Round(GenoType.Individuo(Persona).Puntos, 2) > 0 Then
                NPw = NPw + 1
                Z(0, NPw) = Z(0, NPw - 1) + GenoType.Individuo(Persona).Puntos
                Z(1, NPw) = Persona
            End If
        Next

        'Cambio de la copia del padre por el de las especies.
        For Persona As Long = 1 To Variables_Globales.XnYn

            PadreX = 0
            ' Example: points 3, 0 and 5 give bounds 3 (first) and 8 (third). Lj in [0, 8] picks
            ' the first when Lj <= 3, so the chances are 3/8 and 5/8. With no positive scores, NPw
            ' is 0 and no parent is drawn.
            Lj = Math.Round(Rnd() * Z(0, NPw), 4)
            For ChangoChancho = 1 To NPw
                If Lj <= Z(0, ChangoChancho) Then
                    PadreX = Z(1, ChangoChancho)

                    Exit For
                End If
            Next ChangoChancho

            GenoType.Individuo(Persona).Padre = PadreX
            ' An empty roulette leaves PadreX at 0, and the individual is left as GeneMorto, as in
            ' the other rules.
            If PadreX = 0 Then
                GenoType.Individuo(Persona).EspecieAntesDeMutar = GenoType.GeneMorto
                GenoType.Individuo(Persona).EspeciePresente = GenoType.GeneMorto
                Continue For
            End If
            GenoType.Individuo(Persona).EspecieAntesDeMutar = GenoType.Individuo(PadreX).EspeciePasada
            GenoType.Individuo(Persona).EspeciePresente = GenoType.Individuo(PadreX).EspeciePasada
            'CastaPresente
            If Mundo_2.chkCopiarCastaPadres.Checked = True Then
                ' The parent may already have received a new caste earlier in this sweep, and that
                ' newer caste is the one copied.
                GenoType.Individuo(Persona).CastaPresente = GenoType.Individuo(PadreX).CastaPresente
            End If

        Next Persona

    End Sub


End Module
