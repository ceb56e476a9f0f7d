''' <summary>
''' Computes, for games of up to 5x5 strategies held in shared module-level arrays, how each
''' frequency level Fx mixes the two players' payoffs and what follows from that mix.
''' PostCalculoPagos blends each cell's own, other's and joint payoffs into the material slice of
''' PagoJ1 and PagoJ2. PagosOrdinales ranks that slice into an ordinal slice and then calls
''' PosiblesEquilibrios3, which marks each player's preferred replies. FinesDeontologicos reads the
''' same ordinal slice, so that slice has to be filled first. Intermedio interpolates between four
''' corner values, and controls on Form1 choose between variants of several steps.
''' </summary>
Module Module1


    Public Class Game
        Public Nombre As String
        ''' <summary>
        ''' Filas and Columnas are the highest strategy index, not a count: loops run 0 To Filas, so
        ''' 4 means five rows, the most the payoff arrays hold.
        ''' </summary>
        Public Filas As Byte
        Public Columnas As Byte
        Public Intermedios As Boolean
        Public Individuos As Single
        Public Simultaneo As Byte
        Public A_igual_B As Byte
        Public A_diferente_B As Byte
        Public SiguienteJuego As Byte
    End Class

    ''' <summary>
    ''' Eleven games, indexed by the j passed to every routine here; this matches the first
    ''' dimension of all the per-game arrays below.
    ''' </summary>
    Public Juego(10) As Game
    Public CoopGlobal As Single
    Public Acciones As UInt32
    Public CastasCopiables As Byte
    Public NoCambies As Boolean
    Public Const Intervalo As Integer = 250
    Public FxControl As Int16 = 105 ' Fx=Frecuencia de cambio:  7=v_rapidísimo,14=rapidísimo,28=v_rápido,56=rápido,112=lento. 105=muy lento(30 días+)
    Public MaxControl As Byte = 0  ' si =1, es igual a # Individuos
    Public GradoControl As Int16 = 10 ' %
    Public CoefRepDyn As Single = 1
    Public MultiPor As Int16 = 100
    Public AvisoFxImposible As Boolean = True

    ''' <summary>
    ''' Slot 0 of the last index is the material payoff, which PostCalculoPagos writes for level Fx1
    ''' from the Fx 0 base. Slot 1 is the ordinal rank in 0..1 from PagosOrdinales. The code reads
    ''' PagoJ2 with the same row-then-column order as PagoJ1.
    ''' </summary>
    Public PagoJ1(10, 4, 4, 0, 1) As Single  ' [juego,filas nat1,columnas nat2,cooperación nat1 y 2, fx resultante (filas(percentiles),columnas:(1-0:pago J1,1:oportunidad)]
    Public PagoJ2(10, 4, 4, 0, 1) As Single  ' [juego,filas nat2, columnas nat1, cooperación nat 1 y 2,fx resultante (filas,columnas:(1-0:pago J2,1:oportunidad)]
    ''' <summary>
    ''' Joint payoff of a cell, read only at Fx 0 here; PostCalculoPagos blends it into both
    ''' players' payoffs with the weight left over.
    ''' </summary>
    Public PagoJ3(10, 4, 4, 0) As Single  ' [juego,filas nat1,columnas nat2,cooperación nat1 y 2,fx resultante]

    ''' <summary>
    ''' Indexed by game, Fx and target T 0..10. FinesDeontologicos stores either a bitmask of rows
    ''' or one row index here, depending on Form1.chkSoloPrimeraDeon.
    ''' </summary>
    Public EquilDeontJ1(10, 462, 10) As Byte ' [juego,ego_i resultante,alter resultante) === Bits (0 to 7):J1fila,Filas;8 to 15: J2 columnas
    Public EquilDeontJ2(10, 462, 10) As Byte ' === Bits (0 to 7):J1fila,Filas;8 to 15: J2 columnas

    ''' <summary>
    ''' PosiblesEquilibrios3 fills this for each game and Fx; 255 is a temporary marker for a cell
    ''' not yet compared.
    ''' </summary>
    Public PosibleEqJ1(10, 4, 4, 0) As Byte ' [juego,fila,column,Fx] ==> {2:A is B best, 1:is, 0:it isn't}---> posible equilibrio de Nash
    Public PosibleEqJ2(10, 4, 4, 0) As Byte ' [juego,fila,column,Fx] ==> {2:A is B best, 1:is, 0:it isn't}---> posible equilibrio de Nash

    ''' <summary>
    ''' For each Fx, slot 0 is the weight on a player's own payoff and slot 1 the weight on the
    ''' other player's, as PostCalculoPagos reads them.
    ''' </summary>
    Public Fx_to_EgoAlter(0, 1) As Single ' [fx,2]
    Public EgoAlter_to_Fx(20, 20) As Int32 ' [ego,alter]


    ''' <summary>
    ''' For each game, strategy and Fx: first the best ordinal payoff the strategy can reach, then
    ''' that value's rank, as rewritten by FinesDeontologicos. Rows are used for the first player
    ''' and columns for the second.
    ''' </summary>
    Public PagoJ1aim(10, 4, 462) As Single ' ego/alterInd, fila-col, iter
    Public PagoJ2aim(10, 4, 462) As Single ' ego/alterInd, fila-col, iter

    ''' <summary>
    ''' Interpolates a value at (X, Y) in the unit square from four corners, rounded to two
    ''' decimals, with (1,1)=p00, (1,0)=p10, (0,1)=p01 and (0,0)=p11. The caption of
    ''' Form1.cmdIntermedios picks the method: "=|=" is bilinear, "/" uses two triangles split along
    ''' the p10-p01 diagonal, and anything else uses two triangles split along the p11-p00 diagonal.
    ''' </summary>
    Function Intermedio(p00 As Single, p01 As Single, p10 As Single, p11 As Single, X As Single, Y As Single) As Single
        Dim Metodo As Byte
        If Form1.cmdIntermedios.Text = "=|=" Then
            Metodo = 1
        ElseIf Form1.cmdIntermedios.Text = "/" Then
            Metodo = 2
        Else
            Metodo = 3
        End If


        Select Case Metodo

            Case 1

                Dim a, b, c, d As Single

                ' The bilinear coefficients are chosen so the corners come out exactly. For
                ' example, p00=4, p01=2, p10=3 and p11=1 give a=0, b=1, c=2 and d=1, so X=Y=0.5
                ' yields 0.5+1+1=2.5, the mean of the corners.
                a = p00 + p11 - p10 - p01
                b = p01 - p11
                c = p10 - p11
                d = p11
                Intermedio = Math.Round((X * Y * a) + (Y * b) + (X * c) + d, 2)

            Case 2

                ' Flipping X makes the line Y=X run from p10 to p01; p0, p1 and p2 are then the
                ' top edge, the diagonal and the bottom edge at this X. With the corners above,
                ' X=0.25 becomes 0.75, giving p0=2.5, p1=2.25 and p2=1.5; Y=0.5 lies below the
                ' diagonal, so the result is 1.5+0.75*(0.5/0.75)=2.0.
                X = 1 - X
                Dim p0, p1, p2, p3, p4, p5 As Single
                p0 = p00 + ((p01 - p00) * X)
                p1 = p10 + ((p01 - p10) * X)
                p2 = p10 + ((p11 - p10) * X)
                ' Neither division can be by zero: Y>X forces X<1, and Y<X forces X>0.
                If Y = X Then
                    Intermedio = Math.Round(p1, 2)
                ElseIf Y > X Then
                    Intermedio = Math.Round(p1 + ((p0 - p1) * ((Y - X) / (1 - X))), 2)
                ElseIf Y < X Then
                    Intermedio = Math.Round(p2 + ((p1 - p2) * (Y / X)), 2)
                Else

                End If

            Case 3

                Dim p4, p5, p6, p7, p8 As Single
                ' X is not flipped here: p5 is the top edge, p6 the diagonal from p11 at the
                ' origin to p00 at (1,1), and p7 the bottom edge. Y is then interpolated linearly
                ' inside the triangle above or below that diagonal.
                p5 = p00 + ((p01 - p00) * (1 - X))
                p6 = p11 + ((p00 - p11) * X)
                p7 = p10 + ((p11 - p10) * (1 - X))
                If Y = X Then
                    Intermedio = Math.Round(p6, 2)
                ElseIf Y > X Then
                    Intermedio = Math.Round(p6 + ((p5 - p6) * ((Y - X) / (1 - X))), 2)
                ElseIf Y < X Then
                    Intermedio = Math.Round(p7 + ((p6 - p7) * (Y / X)), 2)
                Else

                End If
        End Select

    End Function


    ''' <summary>
    ''' For each Fx from FxIni to FxFin, ranks each player's distinct material payoffs over the
    ''' whole grid into ordinal values in 0..1 (last index 1). Ties share a rank. Afterwards it runs
    ''' PosiblesEquilibrios3 on every level.
    ''' </summary>
    Public Sub PagosOrdinales(j As Byte, FxIni As Integer, FxFin As Integer, FxPaso As Integer)
        Dim lim As Boolean
        Dim i, n As Int16
        Dim Pa(), Pb() As Single

        For Fx = FxIni To FxFin Step FxPaso  ' Creo todos los grados de frecuencia de cambio
            ' Element 0 of Pa and Pb holds a count, and elements 1..count hold the distinct
            ' payoffs sorted from highest down. The 26 slots cover a full 5x5 grid of 25 different
            ' values, and ReDim clears both arrays for each Fx.
            ReDim Pa(25), Pb(25)
            For Filas = 0 To Juego(j).Filas
                For Columnas = 0 To Juego(j).Columnas

                    ' Consulta si el valor de pago se repite (=1) o no (0)
                    lim = True
                    ' Insertion without duplicates: an equal value is dropped, a larger one is
                    ' inserted before the first smaller entry by shifting the tail up, and a value
                    ' below all entries (or the first value) is appended. The loop bound is read
                    ' once, and Exit For follows each change to the count.
                    For i = 1 To Pa(0)
                        If PagoJ1(j, Filas, Columnas, Fx, 0) = Pa(i) Then
                            lim = False
                            Exit For
                        ElseIf PagoJ1(j, Filas, Columnas, Fx, 0) > Pa(i) Then
                            Pa(0) += 1
                            ' Agrupa en el array los valores
                            For n = CInt(Pa(0)) To i + 1 Step -1
                                Pa(n) = Pa(n - 1)
                            Next
                            Pa(i) = PagoJ1(j, Filas, Columnas, Fx, 0)
                            lim = False
                            Exit For
                        End If
                    Next
                    If lim Then
                        Pa(0) += 1
                        Pa(CInt(Pa(0))) = PagoJ1(j, Filas, Columnas, Fx, 0)
                    End If


                    ' Consulta si el valor de pago se repite (=1) o no (0)
                    lim = True
                    For i = 1 To Pb(0)
                        If PagoJ2(j, Filas, Columnas, Fx, 0) = Pb(i) Then
                            lim = False
                            Exit For
                        ElseIf PagoJ2(j, Filas, Columnas, Fx, 0) > Pb(i) Then
                            Pb(0) += 1
                            ' Agrupa en el array los valores
                            For n = CInt(Pb(0)) To i + 1 Step -1
                                Pb(n) = Pb(n - 1)
                            Next
                            Pb(i) = PagoJ2(j, Filas, Columnas, Fx, 0)
                            lim = False
                            Exit For
                        End If
                    Next
                    If lim Then
                        Pb(0) += 1
                        Pb(CInt(Pb(0))) = PagoJ2(j, Filas, Columnas, Fx, 0)
                    End If
                    '' ************* fin de PagoJ2 ***********
                Next
            Next

            ' Cálculo del pago ordinal si me sale otro igual. Granular, la misma para cada Grado

            For Filas = 0 To Juego(j).Filas
                For Columnas = 0 To Juego(j).Columnas
                    ' Position i in the descending list maps to 1-(i-1)/(count-1). Distinct values
                    ' 5, 3 and 1 become 1, 0.5 and 0; with four values the second becomes
                    ' 1-0.33=0.67. A single distinct value gets 0.5, which avoids dividing by
                    ' zero.
                    For i = 1 To Pa(0)
                        If Pa(0) = 1 Then
                            PagoJ1(j, Filas, Columnas, Fx, 1) = 0.5
                        ElseIf PagoJ1(j, Filas, Columnas, Fx, 0) = Pa(i) Then
                            PagoJ1(j, Filas, Columnas, Fx, 1) = 1 - Math.Round((i - 1) / (Pa(0) - 1), 2)
                            Exit For
                        End If
                    Next i

                    For i = 1 To Pb(0)
                        If Pb(0) = 1 Then
                            PagoJ2(j, Filas, Columnas, Fx, 1) = 0.5
                        ElseIf PagoJ2(j, Filas, Columnas, Fx, 0) = Pb(i) Then
                            PagoJ2(j, Filas, Columnas, Fx, 1) = 1 - Math.Round((i - 1) / (Pb(0) - 1), 2)
                            Exit For
                        End If
                    Next i
                Next
            Next
        Next

        ''***********************************************************************************************************

        ' Calculo los posibles equilibrios de Nash

        For Fx = FxIni To FxFin Step FxPaso  ' Creo todos los grados de frecuencia de cambio
            PosiblesEquilibrios3(j, Fx)
        Next
    End Sub

    ''' <summary>
    ''' For level Nx, compares ordinal payoffs pairwise: rows within each column for the first
    ''' player, and columns within each row for the second. A cell is 0 once another strategy beats
    ''' it. Otherwise its value comes from the last comparison it took part in: 1 after winning, 2
    ''' after a tie.
    ''' </summary>
    Private Sub PosiblesEquilibrios3(j As Byte, Nx As Integer)
        Dim Filas, Columnas, Alter As Byte
        Dim Alteri As Byte

        For Columnas = 0 To Juego(j).Columnas
            For Filas = 0 To Juego(j).Filas
                ' The check at the end expects no cell to keep this 255 marker.
                PosibleEqJ1(j, Filas, Columnas, Nx) = 255
                PosibleEqJ2(j, Filas, Columnas, Nx) = 255
            Next
        Next

        For Columnas = 0 To Juego(j).Columnas
            For Filas = 0 To Juego(j).Filas - 1
                ' A row that is already beaten is not used as a challenger and is skipped as an
                ' opponent, so each row meets only rows still in the running.
                If PosibleEqJ1(j, Filas, Columnas, Nx) = 0 Then

                Else
                    For Alter = Filas + 1 To Juego(j).Filas
                        If PosibleEqJ1(j, Alter, Columnas, Nx) = 0 Then

                        Else

                            If PagoJ1(j, Filas, Columnas, Nx, 1) > PagoJ1(j, Alter, Columnas, Nx, 1) Then
                                PosibleEqJ1(j, Filas, Columnas, Nx) = 1
                                PosibleEqJ1(j, Alter, Columnas, Nx) = 0
                            ElseIf PagoJ1(j, Filas, Columnas, Nx, 1) = PagoJ1(j, Alter, Columnas, Nx, 1) Then
                                PosibleEqJ1(j, Filas, Columnas, Nx) = 2
                                PosibleEqJ1(j, Alter, Columnas, Nx) = 2
                            Else
                                ' When Filas loses, Exit For ends its comparisons; the winning
                                ' Alter goes on to face the rest when the outer loop reaches it.
                                PosibleEqJ1(j, Filas, Columnas, Nx) = 0
                                PosibleEqJ1(j, Alter, Columnas, Nx) = 1
                                Exit For
                            End If

                        End If
                    Next Alter
                End If
            Next
        Next

        ' The same elimination runs over the columns of each row for the second player, using
        ' PagoJ2's ordinal rank.
        For Filas = 0 To Juego(j).Filas
            For Columnas = 0 To Juego(j).Columnas - 1
                If PosibleEqJ2(j, Filas, Columnas, Nx) = 0 Then

                Else
                    For Alteri = Columnas + 1 To Juego(j).Columnas
                        If PosibleEqJ2(j, Filas, Alteri, Nx) = 0 Then

                        Else

                            If PagoJ2(j, Filas, Columnas, Nx, 1) > PagoJ2(j, Filas, Alteri, Nx, 1) Then
                                PosibleEqJ2(j, Filas, Columnas, Nx) = 1
                                PosibleEqJ2(j, Filas, Alteri, Nx) = 0
                            ElseIf PagoJ2(j, Filas, Columnas, Nx, 1) = PagoJ2(j, Filas, Alteri, Nx, 1) Then
                                PosibleEqJ2(j, Filas, Columnas, Nx) = 2
                                PosibleEqJ2(j, Filas, Alteri, Nx) = 2
                            Else
                                PosibleEqJ2(j, Filas, Columnas, Nx) = 0
                                PosibleEqJ2(j, Filas, Alteri, Nx) = 1
                                Exit For
                            End If

                        End If
                    Next Alteri
                End If
            Next
        Next

        ' Stop breaks into the debugger if any cell kept 255. With a single row or column, the
        ' pairwise loops for that player never run, so all of that player's cells trigger it.
        For Columnas = 0 To Juego(j).Columnas
            For Filas = 0 To Juego(j).Filas
                If PosibleEqJ1(j, Filas, Columnas, Nx) = 255 Then Stop
                If PosibleEqJ2(j, Filas, Columnas, Nx) = 255 Then Stop
            Next
        Next
    End Sub

    ''' <summary>
    ''' For each player, ranks strategies by the best ordinal payoff each can reach. Then, for the
    ''' eleven targets 0, 0.1 … 1, it stores in EquilDeontJ1/J2 the strategy whose rank lies nearest
    ''' the target.
    ''' </summary>
    Public Sub FinesDeontologicos(j As Byte, Fx As Integer)
        Dim C, A, T As Byte
        Dim PD() As Single = New Single(5) {}
        Dim T1 As Double
        Dim N As Int16
        Dim temp, temp1 As Single
        Dim k, A1, n1 As Int16
        Dim MaxPai As Single
        Dim Tmg, Dist As Double

        ' Steps from Fx by MaxFx up to Fx + MaxFx, so a positive MaxFx handles two levels in one
        ' call.
        For Fx = Fx To Fx + MaxFx Step MaxFx
            N = 0
            For A = 0 To Juego(j).Filas
                ' Ordinal ranks lie in 0..1, so starting at -1 lets the first column always set
                ' the row's best.
                temp = -1
                For C = 0 To Juego(j).Columnas
                    If (PagoJ1(j, A, C, Fx, 1) > temp) Then
                        temp = PagoJ1(j, A, C, Fx, 1)
                        PagoJ1aim(j, A, Fx) = temp
                    End If
                Next
                ' PD collects distinct row bests: the value is written at N and N is increased,
                ' then decreased again if an earlier entry is equal, so the next value overwrites
                ' the duplicate. Six slots cover the five possible rows.
                PD(N) = PagoJ1aim(j, A, Fx)
                N += 1
                For n1 = 0 To N - 2
                    If (PD(n1) = PagoJ1aim(j, A, Fx)) Then
                        N -= 1
                    End If
                Next
            Next

            ' Bubble sort that puts PD in descending order.
            For A1 = 0 To N - 1
                For n1 = 0 To N - 2
                    If (PD(n1) < PD(n1 + 1)) Then
                        temp1 = PD(n1)
                        PD(n1) = PD(n1 + 1)
                        PD(n1 + 1) = temp1
                    End If
                Next n1
            Next A1

            For A = 0 To Juego(j).Filas
                For k = 0 To N - 1
                    ' Uses the same rank mapping as PagosOrdinales: distinct row bests 1, 0.75 and
                    ' 0.5 give the rows 1, 0.5 and 0, and a single distinct value gives every row
                    ' 0.5.
                    If N = 1 Then
                        PagoJ1aim(j, A, Fx) = 0.5
                        Exit For
                    End If
                    If (PagoJ1aim(j, A, Fx) = PD(k)) Then
                        PagoJ1aim(j, A, Fx) = Math.Round(1 - (k / (N - 1)), 2)
                        Exit For
                    End If
                Next k
            Next A

            N = 0
            ' The second player's version: the best rank over the rows of each column,
            ' deduplicated, sorted and remapped the same way.
            For C = 0 To Juego(j).Columnas
                temp = -1
                For A = 0 To Juego(j).Filas
                    If (PagoJ2(j, A, C, Fx, 1) > temp) Then
                        temp = PagoJ2(j, A, C, Fx, 1)
                        PagoJ2aim(j, C, Fx) = temp
                    End If
                Next A

                PD(N) = PagoJ2aim(j, C, Fx)
                N += 1
                For n1 = 0 To N - 2
                    If (PD(n1) = PagoJ2aim(j, C, Fx)) Then
                        N -= 1
                    End If
                Next n1
            Next C

            For A1 = 0 To N - 1
                For n1 = 0 To N - 2
                    If (PD(n1) < PD(n1 + 1)) Then
                        temp1 = PD(n1)
                        PD(n1) = PD(n1 + 1)
                        PD(n1 + 1) = temp1
                    End If
                Next n1
            Next A1

            For C = 0 To Juego(j).Columnas
                For k = 0 To N - 1
                    If N = 1 Then
                        PagoJ2aim(j, C, Fx) = 0.5
                        Exit For
                    End If
                    If (PagoJ2aim(j, C, Fx) = PD(k)) Then
                        PagoJ2aim(j, C, Fx) = Math.Round(1 - (k / (N - 1)), 2)
                        Exit For
                    End If
                Next k
            Next C

            For T = 0 To 10
                Tmg = T / 10

                ' T1 starts at 2, above any distance between values in 0..1, so the first row
                ' always sets the starting choice.
                T1 = 2
                MaxPai = 0
                For A = 0 To Juego(j).Filas
                    Dist = Math.Abs(PagoJ1aim(j, A, Fx) - Tmg)
                    ' Unchecked, the result is a bitmask with bit A set for each row at the
                    ' smallest distance; rows 0..4 fit in a Byte. Checked, it is one row index,
                    ' and among equally distant rows the higher rank wins, so target 0.5 with
                    ' ranks 0.25 and 0.75 picks the 0.75 row. The stored value therefore means
                    ' different things in the two modes.
                    If Form1.chkSoloPrimeraDeon.Checked = False Then
                        If Dist < T1 Then
                            T1 = Dist
                            EquilDeontJ1(j, Fx, T) = Math.Pow(2, A)
                        ElseIf Dist = T1 Then
                            EquilDeontJ1(j, Fx, T) = EquilDeontJ1(j, Fx, T) Or Math.Pow(2, A)
                        End If
                    Else
                        If Dist < T1 Then
                            T1 = Dist
                            EquilDeontJ1(j, Fx, T) = A
                            MaxPai = PagoJ1aim(j, A, Fx)
                        ElseIf Dist = T1 Then
                            If PagoJ1aim(j, A, Fx) > MaxPai Then
                                EquilDeontJ1(j, Fx, T) = A
                                MaxPai = PagoJ1aim(j, A, Fx)
                            End If
                        End If
                    End If
                Next A
                T1 = 2
                MaxPai = 0
                ' The same choice is made for the second player over columns.
                For C = 0 To Juego(j).Columnas
                    Dist = Math.Abs(PagoJ2aim(j, C, Fx) - Tmg)
                    If Form1.chkSoloPrimeraDeon.Checked = False Then
                        If Dist < T1 Then
                            T1 = Dist
                            EquilDeontJ2(j, Fx, T) = Math.Pow(2, C)
                        ElseIf Dist = T1 Then
                            EquilDeontJ2(j, Fx, T) = EquilDeontJ2(j, Fx, T) Or Math.Pow(2, C)
                        End If
                    Else
                        If Dist < T1 Then
                            T1 = Dist
                            EquilDeontJ2(j, Fx, T) = C
                            MaxPai = PagoJ2aim(j, C, Fx)
                        ElseIf Dist = T1 Then
                            If PagoJ2aim(j, C, Fx) > MaxPai Then
                                EquilDeontJ2(j, Fx, T) = C
                                MaxPai = PagoJ2aim(j, C, Fx)
                            End If
                        End If
                    End If
                Next C
            Next T

        Next

    End Sub


    ''' <summary>
    ''' Builds the material payoffs at level Fx1 for the first player and Fx2 for the second. Each
    ''' cell blends the player's own base payoff (Fx slice 0), the other player's base payoff and
    ''' the shared PagoJ3 value, using weights from Fx_to_EgoAlter.
    ''' </summary>
    Public Sub PostCalculoPagos(j As Byte, Fx1 As Integer, Fx2 As Integer)
        Dim coef1, coef2 As Single
        Dim mayusculas_a, mayusculas_b, mayusculas_c, minusculas_a, minusculas_b, minusculas_c As Single
        Dim i As Byte

        ' Discrimino si puedo usar los Ordinales con el Material o no.
        coef1 = CSng(Fx_to_EgoAlter(Fx1, 0))
        coef2 = CSng(Fx_to_EgoAlter(Fx1, 1))
        ' The third weight makes the three weights sum to 1, rounded to two decimals; for example,
        ' 0.6 and 0.3 leave 0.1.
        minusculas_c = CSng(Math.Round(1 - coef1 - coef2, 2))

        mayusculas_b = CSng(Fx_to_EgoAlter(Fx2, 0))
        minusculas_b = CSng(Fx_to_EgoAlter(Fx2, 1))
        mayusculas_c = CSng(Math.Round(1 - mayusculas_b - minusculas_b, 2))


        i = 0
        ' When checked, the base values come from the ordinal slice (last index 1); otherwise they
        ' come from the material slice (0).
        If Form1.chkMaterialCarOrd.Checked Then
            i = 1 ' bien usados => uso ordinales y materiales
        Else
            ' => uso directamente el material 
        End If


        ' Obtiene los pagos ordinales
        Dim maxcara, maxcruz, mincara, mincruz, Pcara As Single

        maxcara = -1
        mincara = 11
        maxcruz = -1
        mincruz = 11

        For Filas = 0 To Juego(j).Filas
            For Columnas = 0 To Juego(j).Columnas
                If PagoJ1(j, Filas, Columnas, 0, i) > maxcara Then maxcara = PagoJ1(j, Filas, Columnas, 0, i)
                If PagoJ2(j, Filas, Columnas, 0, i) > maxcara Then maxcara = PagoJ2(j, Filas, Columnas, 0, i)

                If PagoJ1(j, Filas, Columnas, 0, i) < mincara Then mincara = PagoJ1(j, Filas, Columnas, 0, i)
                If PagoJ2(j, Filas, Columnas, 0, i) < mincara Then mincara = PagoJ2(j, Filas, Columnas, 0, i)
            Next
        Next

        For Filas = 0 To Juego(j).Filas
            For Columnas = 0 To Juego(j).Columnas
                mayusculas_a = PagoJ1(j, Filas, Columnas, 0, i)
                minusculas_a = PagoJ2(j, Filas, Columnas, 0, i)
                Pcara = PagoJ3(j, Filas, Columnas, 0)
                ' With coef1=0.6, coef2=0.3, an own base of 4, the other's base of 2 and PagoJ3 of
                ' 3, the result is 2.4+0.6+0.3=3.3. The second player uses its own weights from
                ' Fx2, with the two base payoffs in swapped roles.
                PagoJ1(j, Filas, Columnas, Fx1, 0) = Math.Round((mayusculas_a * coef1) + (minusculas_a * coef2) + (Pcara * minusculas_c), 2)
                PagoJ2(j, Filas, Columnas, Fx2, 0) = Math.Round((minusculas_a * mayusculas_b) + (mayusculas_a * minusculas_b) + (Pcara * mayusculas_c), 2)
            Next
        Next

        End Sub

End Module
