''' <summary>
''' Builds the neighbour tables for a wrap-around grid of Xn by Yn cells. VecindariosSettings turns
''' a flags byte into two 25-bit masks. VecInter(1) holds a two-way symmetric pattern from
''' Simetrias5x5, and VecImita(1) holds the selected cells of a 5x5 grid. It also stores AzarStep(1)
''' and checks the matching radio buttons. Asignar25vecinos must run after that, since it reads both
''' masks while filling Vecindario. Asignar25vecinosAzar writes into Vecindario without resizing it,
''' so it needs Asignar25vecinos to have sized it first.
''' </summary>
Module AsignarVecindarios


    Public Sub VecindariosSettings(ByVal Estructura As Byte, ByVal Azar As Short)
        ' Only the lowest of flag bits 1, 2 and 4 takes effect.
        If (Estructura And 1) Then
            ' 160 sets quarter bits 5 and 7, which mirror into the four orthogonal cells at
            ' distance one: "0000000100010100010000000", with the centre clear.
            VecInter(1) = Convert.ToInt32(Simetrias5x5(160), 2)
            TamanioVecindario = 5
            Mundo_2.RadioButton01.Checked = True
        ElseIf (Estructura And 2) Then
            VecInter(1) = Convert.ToInt32(Simetrias5x5(176), 2)
            TamanioVecindario = 9
            Mundo_2.RadioButton02.Checked = True
        ElseIf (Estructura And 4) Then
            VecInter(1) = Convert.ToInt32(Simetrias5x5(255), 2)
            TamanioVecindario = 25
            Mundo_2.RadioButton03.Checked = True
        End If
        If (Estructura And 16) Then
            Dim Latitud As String = ""
            Dim J As Byte
            For J = 0 To 4
                For K As Byte = 0 To 4
                    ' A selected cell gives 1 * True = -1, which Math.Abs turns into 1, so the
                    ' string holds 25 row-major 0/1 characters.
                    Latitud &= Math.Abs(1 * Mundo_2.DataGridView9.Rows(J).Cells(K).Selected)
                Next
            Next
            VecImita(1) = Convert.ToInt32(Latitud, 2)
        End If
        If (Estructura Or 15) Then
            AzarStep(1) = Azar
            If Azar = -1 Then
                Mundo_2.RadioButton04.Checked = True
            ElseIf Azar = 1 Then
                Mundo_2.RadioButton05.Checked = True
            ElseIf Azar = 2 Then
                Mundo_2.RadioButton06.Checked = True
            ElseIf Azar = 3 Then
                Mundo_2.RadioButton07.Checked = True
            ElseIf Azar = 4 Then
                Mundo_2.RadioButton08.Checked = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Reads bits 0 to 8, row-major, into the top-left 3x3 block and mirrors each row across column
    ''' 2. It then copies rows 1 and 0 onto rows 3 and 4, so bits above 8 are ignored.
    ''' </summary>
    Public Function Simetrias5x5(ByVal Vecindario As Integer) As String  'Chapa una Estructura de Vecinos a Partir de 9 bits de informacion  (Global messns1501)

        Dim CCCC, i, K As Short
        Dim SubV(4, 4) As Short

        CCCC = 0
        For i = 0 To 2
            For K = 0 To 2
                SubV(i, K) = (Vecindario And Math.Pow(2, CCCC)) / Math.Pow(2, CCCC)
                SubV(i, 4 - K) = SubV(i, K)
                CCCC += 1
            Next
        Next

        For i = 1 To 0 Step -1
            For K = 0 To 4
                SubV(4 - i, K) = SubV(i, K)
            Next
        Next

        Simetrias5x5 = ""
        For i = 0 To 4
            For K = 0 To 4
                Simetrias5x5 &= SubV(i, K)
            Next
        Next
    End Function

    ''' <summary>
    ''' Fills only K &gt;= i and transposes below the diagonal, so it uses bits 0 to 5 and adds
    ''' diagonal symmetry.
    ''' </summary>
    Public Function Simetrias5x5_Old(ByVal Vecindario As Byte) As String  'Chapa una Estructura de Vecinos a Partir de 9 bits de informacion  (Global messns1501)
        Dim CCCC, i, K As Short
        Dim SubV(4, 4) As Short

        CCCC = 0
        For i = 0 To 2
            For K = i To 2
                SubV(i, K) = (Vecindario And Math.Pow(2, CCCC)) / Math.Pow(2, CCCC)
                SubV(i, 4 - K) = SubV(i, K)
                CCCC += 1
            Next
        Next

        For i = 1 To 2
            For K = 0 To i - 1
                SubV(i, K) = SubV(K, i)
                SubV(i, 4 - K) = SubV(i, K)
            Next
        Next

        For i = 1 To 0 Step -1
            For K = 0 To 4
                SubV(4 - i, K) = SubV(i, K)
            Next
        Next

        Simetrias5x5_Old = ""
        For i = 0 To 4
            For K = 0 To 4
                Simetrias5x5_Old &= SubV(i, K)
            Next
        Next

    End Function


    Public Sub Asignar25vecinos()
        Dim Yy, Xx, DeltaY, DeltaX, VecinoY, VecinoX, PosOuterVecino, PosInterVecino As Short
        Dim existe As Boolean

        ' Layer 0 holds the neighbour's cell number. Layers 1 and 2 hold the interaction and
        ' imitation flags.
        ReDim Vecindario(XnYn, 4, 4, 2)

        For Yy = 1 To Yn
            For Xx = 1 To Xn  'Asignacion de Vecinos a todos los Lugares
                PosOuterVecino = Xx + Xn * (Yy - 1)
                For DeltaY = -2 To 2
                    VecinoY = Yy + DeltaY
                    If VecinoY < 1 Then
                        VecinoY = Yn + VecinoY
                    ElseIf VecinoY > Yn Then
                        VecinoY -= Yn
                    End If
                    For DeltaX = -2 To 2
                        VecinoX = Xx + DeltaX
                        ' With Xn = 10, Xx = 1 and DeltaX = -2, VecinoX becomes 9; a single wrap
                        ' suffices while Xn and Yn are at least 2.
                        If VecinoX < 1 Then
                            VecinoX = Xn + VecinoX
                        ElseIf VecinoX > Xn Then
                            VecinoX -= Xn
                        End If
                        PosInterVecino = VecinoX + Xn * (VecinoY - 1)
                        Vecindario(PosOuterVecino, DeltaY + 2, DeltaX + 2, 0) = PosInterVecino
                        Dim Bit As Short = (DeltaY + 2) * 5 + (DeltaX + 2)
                        ' The top-left offset is bit 24, matching the first character of the
                        ' string passed to Convert.ToInt32.
                        existe = VecInter(1) And 2 ^ (24 - Bit)
                        Vecindario(PosOuterVecino, DeltaY + 2, DeltaX + 2, 1) = existe
                        existe = VecImita(1) And 2 ^ (24 - Bit)
                        Vecindario(PosOuterVecino, DeltaY + 2, DeltaX + 2, 2) = existe
                    Next
                Next
            Next
        Next

    End Sub

    Public Sub Asignar25vecinosAzar()
        Dim Yy, Xx, VecinoY, VecinoX, A As Short

        ' Offsets 0 to 11 are the cells before the centre, 12; each link is also written at the
        ' mirrored offset. With a step of -1 the loop never runs.
        For A = 0 To 11 Step AzarStep(1)

            VecinoY = Int(A / 5)
            VecinoX = A - VecinoY * 5
            ' The start s lies in 1 to XnYn-1, so each Xx links to Xx + s, wrapped. For example,
            ' with XnYn = 100 and s = 37, cell 1 links to 38, and no cell ever links to itself.
            Yy = Int(Rnd() * (XnYn - 1)) + 1


            For Xx = 1 To XnYn
                Yy = (Yy + 1)
                If Yy > XnYn Then Yy = 1
                If Xx = Yy Then Stop

                Vecindario(Xx, VecinoY, VecinoX, 0) = Yy
                Vecindario(Yy, (4 - VecinoY), (4 - VecinoX), 0) = Xx
            Next Xx
        Next A

    End Sub

    
End Module
