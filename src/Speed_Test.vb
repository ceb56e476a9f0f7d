Imports WindowsApplication3.Variables_Globales
Module Speed_Test

    Class EquilibrioST
        Public Property F As Integer
        Public Property C As Integer

        Function CalculaF() As Integer
            Return 12
        End Function

        Function CalculaC() As Integer
            Return 3
        End Function

    End Class

    Public Sub Main_Speed_Test()

        ' Both loops run the same count, so their millisecond totals compare directly.
        Dim Iteraciones As Integer = 640000
        Dim SW As New Stopwatch 'Creamos el cronometro para medir el... tiempo
        Dim i, j, k, z As Integer

        SW.Start()
        For z = 1 To Iteraciones

            ' 123 \ 10 = 12 and 123 Mod 10 = 3, the same values CalculaF and CalculaC return, so
            ' both methods yield equal results.
            j = 123
            k = j \ 10
            i = j Mod 10

        Next
        SW.Stop()
        Form1.lblMetodo1.Text = "Método 1: " & SW.ElapsedMilliseconds & " ms"

        ' Without Reset the second reading would also include the first loop's time.
        SW.Reset()
        SW.Start()
        For z = 1 To Iteraciones

            ' A new object is made on each pass, so this timing includes allocation as well as the
            ' calls.
            Dim pEquilibrio As New EquilibrioST
            pEquilibrio.F = pEquilibrio.CalculaF()
            pEquilibrio.C = pEquilibrio.CalculaC()

        Next
        SW.Stop()
        Form1.lblMetodo2.Text = "Método 2: " & SW.ElapsedMilliseconds & " ms"

        Console.ReadLine()

    End Sub
    Sub Speed_Test_3()
        'Este test consiste en salvar todos los valores de la matriz del juego, mediante circuito, 
        'de dos formas: Al estar cargada la estructura genetica solo en las casillas relevantes 
        'Se empleara tantas llamadas a funcion como las poblaciones actuales 
        'La otra opcion es mucho más rapida pues se precargan los valores de XnYn en el DrawGrid. Esta
        'opcion no es posible que prosper en el juego tras algunas generaciones mutando

        Dim SW As New Stopwatch 'Creamos el cronometro para medir el... tiempo
        Dim i, j, k, zz As Integer
        Dim Tiempo, Tiempo2 As Long

        SW.Start()
        ' The stopwatch keeps running across both parts, and each time is the difference from this
        ' reading.
        Tiempo2 = SW.ElapsedMilliseconds 'X2: EL INSTANTE SIGUIENTE AL REINICIO
        For zz = 1 To 10000
            For j = 0 To Yn - 1
                For i = 0 To Xn - 1
                    ' Each read goes through a grid cell, whose Value must convert to an Integer
                    ' index into Individuo.
                    k = Individuo(CInt(Mundo_2.DataGridView1(i, j).Value)).EspeciePresente
                Next
            Next
        Next
        Tiempo = SW.ElapsedMilliseconds
        MessageBox.Show("Tiempo de copiar estructura completa: " & Tiempo - Tiempo2 & "ms")

        'SegundaParte

        Tiempo2 = SW.ElapsedMilliseconds 'X2: EL INSTANTE SIGUIENTE AL REINICIO
        For zz = 1 To 10000
            For j = 0 To Yn - 1
                For i = 0 To Xn - 1
                    ' Row-major index from 1: with Xn = 10, i = 3 and j = 2 give 24. This reads
                    ' the same creature as the grid only if the cells hold that numbering.
                    k = Individuo(j * Xn + i + 1).EspeciePresente
                Next
            Next
        Next
        Tiempo = SW.ElapsedMilliseconds
        SW.Stop()
        MessageBox.Show("Tiempo de copiar estructura completa: " & Tiempo - Tiempo2 & "ms")

    End Sub


    Sub Speed_Test_4()
        Dim SW As New Stopwatch 'Creamos el cronometro para medir el... tiempo
        Dim i, k, z, zz As Integer
        Dim Tiempo, Tiempo2 As Long
        Dim m() As Integer

        ' Bounds are 0 to 10000, so m(z) is valid for z from 1 to 10000.
        ReDim m(10000)


        SW.Start()
        Tiempo2 = SW.ElapsedMilliseconds
        For zz = 1 To 1000
            For z = 1 To 10000
                i = Int(Rnd() * 5)
                k = Int(Rnd() * 5)
                ' Packs two digits into one integer: i = 3, k = 4 gives 34. Unpacking holds only
                ' while k stays below 10.
                m(z) = i * 10 + k

                i = m(z) \ 10
                k = m(z) Mod 10

            Next
        Next

        Tiempo = SW.ElapsedMilliseconds
        MessageBox.Show("Tiempo de copiar estructura completa: " & Tiempo - Tiempo2 & "ms")

        'SegundaParte
        Tiempo2 = SW.ElapsedMilliseconds
        For zz = 1 To 1000
            For z = 1 To 10000

                i = Int(Rnd() * 5)
                k = Int(Rnd() * 5)


                EquilibrioFC(z).F = i
                EquilibrioFC(z).C = k


                i = EquilibrioFC(z).F
                k = EquilibrioFC(z).C


            Next
        Next
        Tiempo = SW.ElapsedMilliseconds
        SW.Stop()
        MessageBox.Show("Tiempo de copiar estructura completa: " & Tiempo - Tiempo2 & "ms")

    End Sub

    Sub TestListas()
        Dim Lista As New List(Of Integer)
        Dim Lista2 As New List(Of List(Of Single))
        Dim j, i As Integer

        For i = 0 To 4
            Lista2.Add(New List(Of Single))
        Next

        For i = 1 To 10
            j = Int(Rnd() * 5)
            ' Keeps Lista free of duplicates, so it holds at most the five values 0 to 4.
            If Lista.Contains(j) = False Then
                Lista.Add(j)
            End If
            Lista2(0).Add(4.5)
        Next


    End Sub

End Module
