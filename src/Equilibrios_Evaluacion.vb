''' <summary>
''' Chooses one player's move in a two-player matrix game by searching for candidate equilibrium
''' cells and then picking one of them. JuegoVirtual reads each player's species gene entries at its
''' state index. When the mover lacks information, it swaps in the mover's own guess about the
''' rival. It then calls the BuscarEquilibrios delegate. The search writes the shared Equilibrio
''' array, with the count in slot 0's F and the (row F, column C) cells in slots 1..count, and
''' SeleccionarUnEquilibrio reads it, so a search must run before each selection. A stored
''' ActualDecision below 99 bypasses the list, and Valorar scores a single cell or move for one
''' side.
''' </summary>
Module Equilibrios_Evaluacion
    ''' <summary>
    ''' Slot 0 holds only the count in F. Slots 1..count hold row F and column C. Entries beyond the
    ''' count can be stale leftovers from the payoff search, so readers must go by the count.
    ''' </summary>
    Public Equilibrio(25) As EstructuraFC
    ''' <summary>
    ''' JuegoVirtual declares locals named MejorF and MejorC, so it never writes these module-level
    ''' fields.
    ''' </summary>
    Public DecisionF As Byte, DecisionC As Byte, MejorF As Single, MejorC As Single
    ''' <summary>
    ''' A value of 99 means no forced decision. A lower value packs player 1's row in the tens and
    ''' player 2's column in the units, so 23 gives row 2 and column 3.
    ''' </summary>
    Public ActualDecision As Byte = 99
    ''' <summary>
    ''' Defaults to BuscarEquilibrios_1. BuscarEquilibrios_5 has the same signature and is the
    ''' alternative shown here.
    ''' </summary>
    Public BuscarEquilibrios As System.Action(Of Byte, Integer, Integer, Boolean, Boolean, Short, Short, Byte, Boolean, Short) = AddressOf BuscarEquilibrios_1
    'WARNING: Esto funciona MUY guay, puedes cambiar la funcion que esta apuntando el delegado con solo apuntarlo a otro Sub con la firma correcta. Sublime

    Public Function JuegoVirtual(ByVal Juego As Short, ByVal J1 As Short, ByVal J2 As Short, ByVal Simultaneas As Short, ByVal MovEfectivo As Short, ByVal QuienMueve As Byte) As Short
        ' F-suffixed locals describe player 1 (rows) and C-suffixed locals describe player 2
        ' (columns): Optm is the maximise flag, Mejor the value handed to the payoff tests, and
        ' Grim the rule argument.
        Dim OptmF As Byte, MejorF As Single, GrimF As Long, OptmC As Byte, MejorC As Single, GrimC As Long
        Dim InfoPartialAjena As Byte
        ' Only the low byte of TrasTembleque in each player's first history entry is kept. The
        ' result, 0..255, is the index into that player's gene tables.
        Dim t1 As Integer = HistorialVectores(J1, 0).TrasTembleque And 255
        Dim t2 As Integer = HistorialVectores(J2, 0).TrasTembleque And 255
        ' From here on J1 and J2 are species numbers, because Gene is indexed by species rather
        ' than by individual.
        J1 = Individuo(J1).EspeciePasada
        J2 = Individuo(J2).EspeciePasada

        ' InfoPartialAjena = 0 means the mover plays against its own model of the rival instead of
        ' the rival's real settings. With Simultaneas 1 or 2, the player that Simultaneas names
        ' gets 0 and the other player gets 1. With Simultaneas 0, the value comes from the low bit
        ' of InfoCompleta.
        InfoPartialAjena = 0
        If Simultaneas = 0 Then
            InfoPartialAjena = InfoCompleta And 1
        ElseIf Simultaneas = 1 Then
            If QuienMueve = 1 Then
                InfoPartialAjena = 0
            Else
                InfoPartialAjena = 1
            End If
        ElseIf Simultaneas = 2 Then
            If QuienMueve = 2 Then
                InfoPartialAjena = 0
            Else
                InfoPartialAjena = 1
            End If
        End If

        ' Each side starts from its own settings, read from its species gene at its own state
        ' index.
        OptmF = Gene(J1).PropiaMax(t1)
        MejorF = Gene(J1).PropiaFx(t1)
        GrimF = Gene(J1).PropiaGrado(t1)
        OptmC = Gene(J2).PropiaMax(t2)
        MejorC = Gene(J2).PropiaFx(t2)
        GrimC = Gene(J2).PropiaGrado(t2)
        ' For example, with QuienMueve = 1 and InfoPartialAjena = 0, player 2's three values are
        ' replaced by player 1's Ajena entries at t1. Player 1's own values stay as they were.
        If QuienMueve = 1 Then
            If InfoPartialAjena = 0 Then
                OptmC = Gene(J1).AjenaMax(t1)
                MejorC = Gene(J1).AjenaFx(t1)
                GrimC = Gene(J1).AjenaGrado(t1)
            End If
        ElseIf QuienMueve = 2 Then
            If InfoPartialAjena = 0 Then
                OptmF = Gene(J2).AjenaMax(t2)
                MejorF = Gene(J2).AjenaFx(t2)
                GrimF = Gene(J2).AjenaGrado(t2)
            End If
        Else
            ' Any QuienMueve other than 1 or 2 halts in the debugger.
            Debugger.Break()
        End If


        ' The values are narrowed to the delegate's parameter types. The Single values are rounded
        ' to the Integer Fx parameters, with VB rounding ties to even. The Byte Optm values become
        ' the Boolean Max flags, where any nonzero value means True. The Long Grim values become
        ' the Short Imperativo parameters.
        BuscarEquilibrios(Juego, MejorF, MejorC, OptmF, OptmC, GrimF, GrimC, Simultaneas, Mundo_2.chkPayOffDominant.Checked, MovEfectivo)
        ' The game index is passed so that the random fallback is sized to this game's rows or
        ' columns. The Byte result widens to Short.
        Return SeleccionarUnEquilibrio(InfoPartialAjena, QuienMueve, Juego)
    End Function

    ''' <summary>
    ''' The Max flags pick the method. A player whose flag is False follows a rule: EquilDeontJ1 or
    ''' EquilDeontJ2 gives that player's single move. A player whose flag is True is screened with
    ''' PosibleEqJ1 or PosibleEqJ2, and when both are True the cells are ranked by payoff according
    ''' to Simultaneas.
    ''' </summary>
    Sub BuscarEquilibrios_1(ByVal j As Byte, ByVal Fx1 As Integer, ByVal Fx2 As Integer, _
ByVal Max1 As Boolean, ByVal Max2 As Boolean, ByVal Imperativo1 As Short, ByVal Imperativo2 As Short, ByVal Simultaneas As Byte, ByVal PayOffDominant As Boolean, ByVal MovEfectivo As Short)
        Dim F As Byte, C As Byte, FIni As Byte, FFin As Byte, CIni As Byte, CFin As Byte, FOtro As Byte, ContEq As Integer


        ' Bounds are inclusive, so Filas and Columnas are the last valid indices. A move that has
        ' already been made pins the first mover's axis: Simultaneas 1 pins the row and 2 pins the
        ' column. For example, Simultaneas = 2 with MovEfectivo = 3 searches columns 3..3. If none
        ' of these branches applies, every bound keeps its default of 0.
        If MovEfectivo = -1 Then
            FIni = 0
            FFin = Juego(j).Filas
            CIni = 0
            CFin = Juego(j).Columnas
        ElseIf Simultaneas = 1 Then
            FIni = MovEfectivo
            FFin = MovEfectivo
            CIni = 0
            CFin = Juego(j).Columnas
        ElseIf Simultaneas = 2 Then
            FIni = 0
            FFin = Juego(j).Filas
            CIni = MovEfectivo
            CFin = MovEfectivo
        End If

        If MovEfectivo > -1 And Simultaneas = 0 Then
            Debugger.Break()
        End If


        ' ReDim clears the previous result, so the count in slot 0 starts at 0.
        ReDim Equilibrio(25)
        Dim MejorPago1, MejorPago2 As Single
        ' The starting best payoff is -1, so in the ranked searches a cell whose payoff is below
        ' -1 is never recorded.
        MejorPago1 = -1
        If ContEq <> 0 Then Stop

        ' When both players follow rules, the result is exactly one cell and MovEfectivo is
        ' ignored.
        If Max1 = False And Max2 = False Then
            Equilibrio(0).F = 1
            Equilibrio(1).F = EquilDeontJ1(j, Fx1, Imperativo1)
            Equilibrio(1).C = EquilDeontJ2(j, Fx2, Imperativo2)
        ElseIf Max1 = False Then
            ' Player 2 has already moved, so the column is taken from MovEfectivo rather than
            ' searched.
            If Simultaneas = 2 And MovEfectivo > -1 Then
                Equilibrio(0).F = 1
                Equilibrio(1).F = EquilDeontJ1(j, Fx1, Imperativo1)
                Equilibrio(1).C = MovEfectivo
            Else
                ' Player 1's row is fixed by its rule. Every column in range that passes player
                ' 2's test is added to the list in column order.
                F = EquilDeontJ1(j, Fx1, Imperativo1)
                For C = CIni To CFin
                    If PosibleEqJ2(j, F, C, Fx2) > 0 Then
                        ContEq = ContEq + 1
                        Equilibrio(ContEq).F = F
                        Equilibrio(ContEq).C = C
                    End If
                Next
                Equilibrio(0).F = ContEq
            End If
        ElseIf Max2 = False Then
            If Simultaneas = 1 And MovEfectivo > -1 Then
                Equilibrio(0).F = 1
                Equilibrio(1).F = MovEfectivo
                Equilibrio(1).C = EquilDeontJ2(j, Fx2, Imperativo2)
            Else
                ' This mirrors the branch above, with player 2's column fixed and player 1's test
                ' applied to each row.
                C = EquilDeontJ2(j, Fx2, Imperativo2)
                For F = FIni To FFin
                    If PosibleEqJ1(j, F, C, Fx1) > 0 Then
                        ContEq = ContEq + 1
                        Equilibrio(ContEq).F = F
                        Equilibrio(ContEq).C = C
                    End If
                Next
                Equilibrio(0).F = ContEq
            End If

        Else
            ' Cells passing player 2's test are ranked by player 1's payoff. A strictly higher
            ' payoff restarts the list at slot 1, and a tie appends to it. For example, payoffs 2,
            ' 5, 5 leave the two cells worth 5.
            If Simultaneas = 1 Then
                For F = FIni To FFin
                    For C = CIni To CFin
                        If PosibleEqJ2(j, F, C, Fx2) > 0 Then
                            MejorPago2 = PagoJ1(j, F, C, Fx1, 1)
                            If MejorPago2 > MejorPago1 Then
                                ContEq = 1
                                Equilibrio(1).F = F
                                Equilibrio(1).C = C
                                MejorPago1 = MejorPago2
                            ElseIf MejorPago2 = MejorPago1 Then
                                ContEq = ContEq + 1
                                Equilibrio(ContEq).F = F
                                Equilibrio(ContEq).C = C
                            End If
                        End If
                    Next
                Next

            ElseIf Simultaneas = 2 Then
                ' This mirrors the Simultaneas 1 case: columns form the outer loop, cells are
                ' screened by player 1's test and ranked by player 2's payoff.
                For C = CIni To CFin
                    For F = FIni To FFin
                        If PosibleEqJ1(j, F, C, Fx1) > 0 Then
                            MejorPago2 = PagoJ2(j, F, C, Fx2, 1)
                            If MejorPago2 > MejorPago1 Then
                                ContEq = 1
                                Equilibrio(1).F = F
                                Equilibrio(1).C = C
                                MejorPago1 = MejorPago2
                            ElseIf MejorPago2 = MejorPago1 Then
                                ContEq = ContEq + 1
                                Equilibrio(ContEq).F = F
                                Equilibrio(ContEq).C = C
                            End If
                        End If
                    Next
                Next
            ElseIf Simultaneas = 0 Then
                ' Every cell in range that passes both players' tests is kept, without any payoff
                ' ranking.
                For F = FIni To FFin
                    For C = CIni To CFin
                        If PosibleEqJ1(j, F, C, Fx1) > 0 Then
                            Dim DoubleEq As Boolean = (PosibleEqJ2(j, F, C, Fx2) > 0)
                            If DoubleEq Then
                                ContEq = ContEq + 1
                                Equilibrio(ContEq).F = F
                                Equilibrio(ContEq).C = C
                            End If
                        End If
                    Next
                Next
            End If

            Equilibrio(0).F = ContEq
            If Max1 = 0 Or Max2 = 0 Then Stop ' En este caso deberia ser a mas llevar el pago del contrario o no, por ahora no lo he considerado

            ' The dominance filter only runs when it is enabled and at least two cells are listed.
            If PayOffDominant = False Then Exit Sub
            If Equilibrio(0).F < 2 Then Exit Sub
            Dim TmpEq(25) As EstructuraFC, EqDone As Boolean = False
            TmpEq(0) = Equilibrio(0)


            ' Cell A is dropped if another listed cell B gives player 1 more while giving player 2
            ' at least as much. It is also dropped if B ties for player 1 and gives player 2 more.
            ' For example, (3,2) is dropped when (4,2) is present. Cells already marked for
            ' removal still act as dominators.
            For F1 As Byte = 1 To Equilibrio(0).F
                F = Equilibrio(F1).F
                C = Equilibrio(F1).C
                Dim PagJ1 As Single = PagoJ1(j, F, C, Fx1, 1)
                Dim PagJ2 As Single = PagoJ2(j, F, C, Fx2, 1)
                TmpEq(F1) = Equilibrio(F1)
                For F2 As Byte = 1 To Equilibrio(0).F
                    If F2 = F1 Then Continue For
                    FOtro = Equilibrio(F2).F
                    ' C is overwritten here, but that is harmless because cell A's own payoffs
                    ' were computed above.
                    C = Equilibrio(F2).C
                    If PagJ1 < PagoJ1(j, FOtro, C, Fx1, 1) Then
                        If PagJ2 <= PagoJ2(j, FOtro, C, Fx2, 1) Then
                            ' Setting the row to 100 marks the cell for removal. The rebuild below
                            ' keeps only rows under 100.
                            TmpEq(F1).F = 100
                            EqDone = True
                            Exit For
                        End If
                    ElseIf PagJ1 = PagoJ1(j, FOtro, C, Fx1, 1) Then
                        If PagJ2 < PagoJ2(j, FOtro, C, Fx2, 1) Then
                            TmpEq(F1).F = 100
                            EqDone = True
                            Exit For
                        End If
                    End If
                Next
            Next
            ' If no cell was dominated, the list is left untouched.
            If EqDone = False Then Exit Sub
            ' The list is rebuilt by compacting the surviving cells in their original order.
            Equilibrio(0).F = 0
            For F = 1 To TmpEq(0).F
                If TmpEq(F).F < 100 Then
                    Equilibrio(0).F = Equilibrio(0).F + 1
                    Equilibrio(Equilibrio(0).F) = TmpEq(F)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' This differs from BuscarEquilibrios_1 only for rule-bound players. Here EquilDeontJ1 and
    ''' EquilDeontJ2 are read as bitmasks of allowed moves, where bit k set means move k is allowed.
    ''' For example, a mask of 5 allows moves 0 and 2, so even two rule-bound players can produce
    ''' several cells. The rest of the method matches BuscarEquilibrios_1.
    ''' </summary>
    Sub BuscarEquilibrios_5(ByVal j As Byte, ByVal Fx1 As Integer, ByVal Fx2 As Integer, _
ByVal Max1 As Boolean, ByVal Max2 As Boolean, ByVal Imperativo1 As Short, ByVal Imperativo2 As Short, ByVal Simultaneas As Byte, ByVal PayOffDominant As Boolean, ByVal MovEfectivo As Short)
        Dim F As Byte, C As Byte, FIni As Byte, FFin As Byte, CIni As Byte, CFin As Byte, FOtro As Byte, ContEq As Integer


        If MovEfectivo = -1 Then
            FIni = 0
            FFin = Juego(j).Filas
            CIni = 0
            CFin = Juego(j).Columnas
        ElseIf Simultaneas = 1 Then
            FIni = MovEfectivo
            FFin = MovEfectivo
            CIni = 0
            CFin = Juego(j).Columnas
        ElseIf Simultaneas = 2 Then
            FIni = 0
            FFin = Juego(j).Filas
            CIni = MovEfectivo
            CFin = MovEfectivo
        End If

        If MovEfectivo > -1 And Simultaneas = 0 Then
            Debugger.Break()
        End If


        ReDim Equilibrio(25)
        Dim MejorPago1, MejorPago2 As Single
        MejorPago1 = -1
        If ContEq <> 0 Then Stop

        If Max1 = False And Max2 = False Then
            ' Every allowed row is paired with every allowed column inside the search ranges. The
            ' mask is recomputed on each pass of the loop.
            For F = FIni To FFin
                If (EquilDeontJ1(j, Fx1, Imperativo1) And CLng(2 ^ F)) > 0 Then
                    For C = CIni To CFin
                        If (EquilDeontJ2(j, Fx2, Imperativo2) And CLng(2 ^ C)) > 0 Then
                            ContEq = ContEq + 1
                            Equilibrio(ContEq).F = F
                            Equilibrio(ContEq).C = C
                        End If
                    Next
                End If
            Next
            Equilibrio(0).F = ContEq
        ElseIf Max1 = False Then
            ' Player 2's column is pinned to MovEfectivo, and one cell is added for each allowed
            ' row.
            If Simultaneas = 2 And MovEfectivo > -1 Then
                For F = FIni To FFin
                    If (EquilDeontJ1(j, Fx1, Imperativo1) And CLng(2 ^ F)) > 0 Then
                        ContEq = ContEq + 1
                        Equilibrio(ContEq).F = F
                        Equilibrio(ContEq).C = MovEfectivo
                    End If
                Next
            Else
                ' Each allowed row is paired with every column that passes player 2's test.
                For F = FIni To FFin
                    If (EquilDeontJ1(j, Fx1, Imperativo1) And CLng(2 ^ F)) > 0 Then
                        For C = CIni To CFin
                            If PosibleEqJ2(j, F, C, Fx2) > 0 Then
                                ContEq = ContEq + 1
                                Equilibrio(ContEq).F = F
                                Equilibrio(ContEq).C = C
                            End If
                        Next
                    End If
                Next
            End If
            Equilibrio(0).F = ContEq
        ElseIf Max2 = False Then
            ' Player 1's row is pinned to MovEfectivo, and one cell is added for each allowed
            ' column.
            If Simultaneas = 1 And MovEfectivo > -1 Then
                For C = CIni To CFin
                    If (EquilDeontJ2(j, Fx2, Imperativo2) And CLng(2 ^ C)) > 0 Then
                        ContEq = ContEq + 1
                        Equilibrio(ContEq).F = MovEfectivo
                        Equilibrio(ContEq).C = C
                    End If
                Next
            Else
                ' Each allowed column is paired with every row that passes player 1's test, with
                ' columns as the outer loop.
                For C = CIni To CFin
                    If (EquilDeontJ2(j, Fx2, Imperativo2) And CLng(2 ^ C)) > 0 Then
                        For F = FIni To FFin
                            If PosibleEqJ1(j, F, C, Fx1) > 0 Then
                                ContEq = ContEq + 1
                                Equilibrio(ContEq).F = F
                                Equilibrio(ContEq).C = C
                            End If
                        Next
                    End If
                Next
            End If
            Equilibrio(0).F = ContEq

        Else
            ' From here on, the payoff ranking and the dominance filter are the same as in
            ' BuscarEquilibrios_1.
            If Simultaneas = 1 Then
                For F = FIni To FFin
                    For C = CIni To CFin
                        If PosibleEqJ2(j, F, C, Fx2) > 0 Then
                            MejorPago2 = PagoJ1(j, F, C, Fx1, 1)
                            If MejorPago2 > MejorPago1 Then
                                ContEq = 1
                                Equilibrio(1).F = F
                                Equilibrio(1).C = C
                                MejorPago1 = MejorPago2
                            ElseIf MejorPago2 = MejorPago1 Then
                                ContEq = ContEq + 1
                                Equilibrio(ContEq).F = F
                                Equilibrio(ContEq).C = C
                            End If
                        End If
                    Next
                Next

            ElseIf Simultaneas = 2 Then
                For C = CIni To CFin
                    For F = FIni To FFin
                        If PosibleEqJ1(j, F, C, Fx1) > 0 Then
                            MejorPago2 = PagoJ2(j, F, C, Fx2, 1)
                            If MejorPago2 > MejorPago1 Then
                                ContEq = 1
                                Equilibrio(1).F = F
                                Equilibrio(1).C = C
                                MejorPago1 = MejorPago2
                            ElseIf MejorPago2 = MejorPago1 Then
                                ContEq = ContEq + 1
                                Equilibrio(ContEq).F = F
                                Equilibrio(ContEq).C = C
                            End If
                        End If
                    Next
                Next
            ElseIf Simultaneas = 0 Then
                For F = FIni To FFin
                    For C = CIni To CFin
                        If PosibleEqJ1(j, F, C, Fx1) > 0 Then
                            Dim DoubleEq As Boolean = (PosibleEqJ2(j, F, C, Fx2) > 0)
                            If DoubleEq Then
                                ContEq = ContEq + 1
                                Equilibrio(ContEq).F = F
                                Equilibrio(ContEq).C = C
                            End If
                        End If
                    Next
                Next
            End If

            Equilibrio(0).F = ContEq
            If Max1 = 0 Or Max2 = 0 Then Stop ' En este caso deberia ser a mas llevar el pago del contrario o no, por ahora no lo he considerado

            If PayOffDominant = False Then Exit Sub
            If Equilibrio(0).F < 2 Then Exit Sub
            Dim TmpEq(25) As EstructuraFC, EqDone As Boolean = False
            TmpEq(0) = Equilibrio(0)


            For F1 As Byte = 1 To Equilibrio(0).F
                F = Equilibrio(F1).F
                C = Equilibrio(F1).C
                Dim PagJ1 As Single = PagoJ1(j, F, C, Fx1, 1)
                Dim PagJ2 As Single = PagoJ2(j, F, C, Fx2, 1)
                TmpEq(F1) = Equilibrio(F1)
                For F2 As Byte = 1 To Equilibrio(0).F
                    If F2 = F1 Then Continue For
                    FOtro = Equilibrio(F2).F
                    C = Equilibrio(F2).C
                    If PagJ1 < PagoJ1(j, FOtro, C, Fx1, 1) Then
                        If PagJ2 <= PagoJ2(j, FOtro, C, Fx2, 1) Then
                            TmpEq(F1).F = 100
                            EqDone = True
                            Exit For
                        End If
                    ElseIf PagJ1 = PagoJ1(j, FOtro, C, Fx1, 1) Then
                        If PagJ2 < PagoJ2(j, FOtro, C, Fx2, 1) Then
                            TmpEq(F1).F = 100
                            EqDone = True
                            Exit For
                        End If
                    End If
                Next
            Next
            If EqDone = False Then Exit Sub
            Equilibrio(0).F = 0
            For F = 1 To TmpEq(0).F
                If TmpEq(F).F < 100 Then
                    Equilibrio(0).F = Equilibrio(0).F + 1
                    Equilibrio(Equilibrio(0).F) = TmpEq(F)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' A forced ActualDecision takes priority over everything else. With an empty list, the move is
    ''' uniform over game j's moves, which is correct only when j matches the game that was
    ''' searched. Otherwise one listed cell is picked at random. Each call draws again, so the two
    ''' players can end up reading different cells. A Jugador other than 1 or 2 breaks in the
    ''' debugger and the function returns the default 0.
    ''' </summary>
    Public Function SeleccionarUnEquilibrio(ByVal Transparencia As Boolean, ByVal Jugador As Byte, Optional ByVal j As Byte = 0) As Byte
        If ActualDecision < 99 Then
            If Jugador = 1 Then
                ' For example, 42 gives 4 for player 1 and, on the next line, 2 for player 2.
                Return ActualDecision \ 10
            ElseIf Jugador = 2 Then
                Return ActualDecision Mod 10
            Else
                Debugger.Break()
            End If

            ' ojo, metodo artesanal de decidir, antes tenia definidas un array reditue Decision, 
            ' en donde para cada equilibrio ponia la probabilidad de tirar, antes de tirar se estimaba un valor en base al alcance, 
            'al número de equilibrios y a loos ped¡dos de tirar. 
        ElseIf Equilibrio(0).F = 0 Then
            If Jugador = 1 Then
                ' Rnd is in [0,1), so this gives a uniform move in 0..Filas of game j, the game
                ' that was searched.
                Return Int(Rnd() * (Juego(j).Filas + 1))
            ElseIf Jugador = 2 Then
                Return Int(Rnd() * (Juego(j).Columnas + 1))
            Else
                Debugger.Break()
            End If
        Else
            ' Rnd is in [0,1), so with a count of 3, Int(Rnd()*3) gives 0..2 and adding 1 gives
            ' slots 1..3.
            Dim eq As Byte = Int(Rnd() * Equilibrio(0).F) + 1
            If Jugador = 1 Then
                Return Equilibrio(eq).F
            ElseIf Jugador = 2 Then
                Return Equilibrio(eq).C
            Else
                Debugger.Break()
            End If
        End If


    End Function


    ''' <summary>
    ''' EvaluarFC = 1 scores player 1; any other value scores player 2. Max 0 returns the aim payoff
    ''' of the player's own move alone. Max 1 returns the payoff of a full cell, and an opponent
    ''' move of -1 means "use the first response that passes the opponent's test".
    ''' </summary>
    Public Function Valorar(ByVal Juego As Short, ByVal EvaluarFC As Short, ByVal F As Short, ByVal C As Short, ByVal Fx As Short, ByVal Max As Byte) As Single
        If EvaluarFC = 1 Then
            ' Only 0 and 1 are valid values for Max.
            If Max <> 0 And Max <> 1 Then Stop
            If Max = 0 Then
                Return PagoJ1aim(Juego, F, Fx)
            ElseIf C = -1 Then
                ' The scan always covers columns 0..4, whatever the game's size. C is passed
                ' ByVal, so reusing it as the loop variable does not change the caller's value. If
                ' no column passes, execution stops and the function then returns 0.
                For C = 0 To 4
                    If PosibleEqJ2(Juego, F, C, Fx) > 0 Then
                        Return PagoJ1(Juego, F, C, Fx, 1)
                    End If
                Next
                Stop
            Else
                Return PagoJ1(Juego, F, C, Fx, 1)
            End If
        Else
            ' This side mirrors the branch above for player 2, using the aim payoff of the column
            ' or scanning rows 0..4 for player 1's first passing response.
            If Max = 0 Then
                Return PagoJ2aim(Juego, C, Fx)
            ElseIf F = -1 Then
                For F = 0 To 4
                    If PosibleEqJ1(Juego, F, C, Fx) > 0 Then
                        Return PagoJ2(Juego, F, C, Fx, 1)
                    End If
                Next
                Stop
            Else
                Return PagoJ2(Juego, F, C, Fx, 1)
            End If
        End If

    End Function

End Module
