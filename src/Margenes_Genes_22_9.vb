''' <summary>
''' Keeps the allowed integer range of each gene property in a shared module array, and draws random
''' or toggled values inside those ranges. MargenesIniciales must run first. It allocates Margen
''' with slots 0 to 18, gives slots 1 to 18 fixed bounds, and opens each current range to the full
''' bounds. Slot 0 is left with zero fields. PropiedadEntreMargenes then reads the current bounds of
''' one slot, or of two adjacent slots in mode 1, and returns a value according to the mode it is
''' given.
''' </summary>
Module Margenes_Genes_22_9
    ''' <summary>
    ''' Shared by both methods and Nothing until MargenesIniciales runs, so calling
    ''' PropiedadEntreMargenes first throws a NullReferenceException.
    ''' </summary>
    Public Margen() As Propiedad

    Class Propiedad
        Public Minimo As Integer
        Public Maximo As Integer
        ''' <summary>
        ''' InferiorActual and SuperiorActual are the inclusive bounds that every draw in
        ''' PropiedadEntreMargenes uses; they start equal to Minimo and Maximo.
        ''' </summary>
        Public InferiorActual As Integer
        Public SuperiorActual As Integer
        Public Escala As Integer
    End Class

    Public Sub MargenesIniciales()
        ' The upper bound 18 gives 19 slots, and each one is instantiated, so slot 0 is a valid
        ' object even though no bounds are set for it.
        ReDim Margen(18)
        For I = 0 To 18
            Margen(I) = New Propiedad
        Next

        'Intervalo coordenada X
        Margen(1).Minimo = 1
        ' Slots 1 and 2 form the pair that mode 1 reads together: slot 1 spans 1 to MaxFx and slot
        ' 2 is a 0/1 flag.
        Margen(1).Maximo = MaxFx
        Margen(1).InferiorActual = Margen(1).Minimo
        Margen(1).SuperiorActual = Margen(1).Maximo

        Margen(1).Escala = 1

        'Intervalo coordenada Y
        Margen(2).Minimo = 0
        Margen(2).Maximo = 1
        Margen(2).InferiorActual = Margen(2).Minimo
        Margen(2).SuperiorActual = Margen(2).Maximo

        Margen(2).Escala = 1

        'binario situado en la derecha o izquierda?

        Margen(3).Minimo = 0
        Margen(3).Maximo = 1
        Margen(3).InferiorActual = Margen(3).Minimo
        Margen(3).SuperiorActual = Margen(3).Maximo
        Margen(3).Escala = 1

        'Intervalo de velocidad del bicho

        Margen(4).Minimo = 0
        Margen(4).Maximo = 10
        Margen(4).InferiorActual = Margen(4).Minimo
        Margen(4).SuperiorActual = Margen(4).Maximo

        Margen(4).Escala = 10

        '... informacion de estado
        'Intervalo coordenada origen X

        Margen(5).Minimo = 1
        ' Slots 5 and 6 mirror the 1 and 2 pair, so mode 1 gives the same kind of result with
        ' Indice 5.
        Margen(5).Maximo = MaxFx
        Margen(5).InferiorActual = Margen(5).Minimo
        Margen(5).SuperiorActual = Margen(5).Maximo

        Margen(5).Escala = 1

        'Intervalo coordenada origen Y
        Margen(6).Minimo = 0
        Margen(6).Maximo = 1
        Margen(6).InferiorActual = Margen(6).Minimo
        Margen(6).SuperiorActual = Margen(6).Maximo

        Margen(6).Escala = 1
        'binario origen situado en la derecha o izquierda?

        Margen(7).Minimo = 0
        Margen(7).Maximo = 1
        Margen(7).InferiorActual = Margen(7).Minimo
        Margen(7).SuperiorActual = Margen(7).Maximo
        Margen(7).Escala = 1
        '... informacion de origen
        'Velocidad de origen

        Margen(8).Minimo = 0
        Margen(8).Maximo = 10
        Margen(8).InferiorActual = Margen(8).Minimo
        Margen(8).SuperiorActual = Margen(8).Maximo


        Margen(8).Escala = 10
        'distancia de origen

        Margen(9).Minimo = 0
        Margen(9).Maximo = 3
        Margen(9).InferiorActual = Margen(9).Minimo
        Margen(9).SuperiorActual = Margen(9).Maximo

        Margen(9).Escala = 1
        'angulo entre direccion y origen
        Margen(10).Minimo = 0
        Margen(10).Maximo = 3
        Margen(10).InferiorActual = Margen(10).Minimo
        Margen(10).SuperiorActual = Margen(10).Maximo

        Margen(10).Escala = 1
        'tipo de origen 
        'Pataa Sin dientes, pataatas Con dientes

        Margen(11).Minimo = 1
        Margen(11).Maximo = 8

        Margen(11).InferiorActual = Margen(11).Minimo
        Margen(11).SuperiorActual = Margen(11).Maximo

        Margen(11).Escala = 1

        'intervalo coordenada comida1  X
        '... informacion de comidas
        Margen(12).Minimo = 0
        Margen(12).Maximo = 1
        Margen(12).InferiorActual = Margen(12).Minimo
        Margen(12).SuperiorActual = Margen(12).Maximo
        Margen(12).Escala = 1

        'intervalo coordenada comida1  Y
        Margen(13).Minimo = 0
        Margen(13).Maximo = 1
        Margen(13).InferiorActual = Margen(13).Minimo
        Margen(13).SuperiorActual = Margen(13).Maximo

        Margen(13).Escala = 1

        'CERTEZA de encontrar comida 1
        Margen(14).Minimo = 0
        ' Slots 14 and 15 span 0 to 100, so a draw gives one of 101 integers.
        Margen(14).Maximo = 100
        Margen(14).InferiorActual = Margen(14).Minimo
        Margen(14).SuperiorActual = Margen(14).Maximo

        Margen(14).Escala = 100

        'CERTEZA de encontrar comida 2
        Margen(15).Minimo = 0
        Margen(15).Maximo = 100
        Margen(15).InferiorActual = Margen(15).Minimo
        Margen(15).SuperiorActual = Margen(15).Maximo

        Margen(15).Escala = 100

        'CAMBIO de direccion
        Margen(16).Minimo = -10
        ' Slots 16 and 18 are symmetric around zero, from -10 to 10, so a draw gives one of 21
        ' integers.
        Margen(16).Maximo = 10
        Margen(16).InferiorActual = Margen(16).Minimo
        Margen(16).SuperiorActual = Margen(16).Maximo

        Margen(16).Escala = 10

        'CAMBIO de velocidad
        Margen(17).Minimo = 0
        Margen(17).Maximo = 10
        Margen(17).InferiorActual = Margen(17).Minimo
        Margen(17).SuperiorActual = Margen(17).Maximo

        Margen(17).Escala = 10

        'CAMBIO de angulo de possible giro 18
        Margen(18).Minimo = -10
        Margen(18).Maximo = 10
        Margen(18).InferiorActual = Margen(18).Minimo
        Margen(18).SuperiorActual = Margen(18).Maximo

        Margen(18).Escala = 10
    End Sub


    ''' <summary>
    ''' Returns a Single, but every branch that assigns a result gives a whole number. ValorActual
    ''' defaults to 100, which modes 2 and 4 take as no current value and answer with a fresh draw.
    ''' </summary>
    Public Function PropiedadEntreMargenes(ByVal TipoAzar As Integer, ByVal Indice As Integer, Optional ByVal ValorActual As Integer = 100) As Single


        With Margen(Indice)

            If TipoAzar = 1 Then
                Dim grande As Integer
                Dim flo As Byte

                ' Because Rnd is in [0, 1), Int(Rnd() * (high + 1 - low)) + low gives an integer
                ' from low to high inclusive; for example, bounds 1 and 10 give Int(Rnd*10)+1,
                ' which is 1 to 10.
                grande = Int(Rnd() * (Margen(Indice).SuperiorActual + 1 - Margen(Indice).InferiorActual)) + Margen(Indice).InferiorActual
                ' The flag comes from the next slot, so Indice must be at most 17, and that slot's
                ' bounds must stay within 0 to 255 to fit a Byte. Flag 1 then leaves grande
                ' unchanged and flag 0 adds MaxFx: with Indice 1 and grande 7, the result is 7 or
                ' MaxFx + 7, so it spans 1 to twice MaxFx.
                flo = Int(Rnd() * (Margen(Indice + 1).SuperiorActual + 1 - Margen(Indice + 1).InferiorActual)) + Margen(Indice + 1).InferiorActual

                'el indice tiene dos enteros. El primero es en realidad el grande y el
                'el segundo es el flo . Es un truco para ganar potencia del azar.

                PropiedadEntreMargenes = grande + MaxFx * (1 - flo)
            ElseIf TipoAzar = 2 Then

                ' Mode 2 draws afresh when no current value is passed; otherwise it flips a binary
                ' gene.
                If ValorActual = 100 Then

                    PropiedadEntreMargenes = Int(Rnd() * (.SuperiorActual + 1 - .InferiorActual)) + .InferiorActual

                Else
                    ' A range narrowed to one value cannot flip, so that value is returned.
                    If .SuperiorActual = .InferiorActual Then

                        PropiedadEntreMargenes = .SuperiorActual

                    Else
                        ' 1 becomes 0, and any other value, not only 0, becomes 1.
                        If ValorActual = 1 Then

                            PropiedadEntreMargenes = 0

                        Else

                            PropiedadEntreMargenes = 1

                        End If
                    End If
                End If
            ElseIf TipoAzar = 3 Then

                Stop



            ElseIf TipoAzar = 4 Then

                If ValorActual = 100 Then

                    PropiedadEntreMargenes = Int(Rnd() * (.SuperiorActual + 1 - .InferiorActual)) + .InferiorActual
                    ' The draw v becomes 2v - 1, so with bounds 0 and 1 a draw of 0 gives -1 and a
                    ' draw of 1 gives 1.
                    PropiedadEntreMargenes = PropiedadEntreMargenes * 2 - 1

                Else

                    If .SuperiorActual = .InferiorActual Then

                        ' The fixed value is returned as stored, without the 2v - 1 mapping.
                        PropiedadEntreMargenes = .SuperiorActual

                    Else

                        ' Flips the sign: -1 becomes 1, and any other value becomes -1.
                        If ValorActual = -1 Then

                            PropiedadEntreMargenes = 1

                        Else

                            PropiedadEntreMargenes = -1
                        End If
                    End If
                End If
            Else

                Stop

            End If

        End With

    End Function
End Module
