' Rebuilds the equilibrium searches when the first-only option is toggled, and turns an
' individual's recorded past into a 0 to 1 judgement of another individual. The click handler sets
' which routine the shared BuscarEquilibrios delegate points to, reruns it for all eleven games
' and then redraws. Promedios walks the evaluated individual's Historial rows in the direction and
' with the search types set by its species' Gene entry. It scores each qualifying row with Valorar
' and writes the result into HistorialEvaluacion and HistorialVectores. That judgement then passes
' through optional random replacement, a colour-similarity distortion and a trembling step, each
' gated by a checkbox on Mundo_2.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The delegate is swapped before the loop so that TodasLasFunciones searches every game with
    ''' the newly chosen routine; games with intermediate payoffs have them recomputed first.
    ''' </summary>
    Private Sub chkSoloPrimeraDeon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSoloPrimeraDeon.Click
        If chkSoloPrimeraDeon.Checked Then
            BuscarEquilibrios = AddressOf BuscarEquilibrios_1
        Else
            BuscarEquilibrios = AddressOf BuscarEquilibrios_5
        End If
        For n As Byte = 0 To 10
            If Juego(n).Intermedios Then PagosIntermedios(n, Juego(n).Filas, Juego(n).Columnas)
            TodasLasFunciones(n) 'buscar equilibrios
        Next
        ' Redrawing waits until all eleven games are recomputed, so the matrices and equilibrium
        ' marks change together.
        ActualizarTodasMatrices()
        PintarEquilibrios()
    End Sub

End Class
Module PromediosSorete
    ''' <summary>
    ''' The judgement is returned both as computed and after distortion. The integer forms in
    ''' HistorialVectores(Evaluador, 0) hold the value times ten in the low bits, with 256 and 512
    ''' OR-ed in as flags.
    ''' </summary>
    Public Function Promedios(ByVal Evaluador As Short, ByVal Evaluado As Short) As DosDecimales
        Dim Sumatorio As Single = 0 'ajustar a float
        Dim Contador As Integer = 0 'ajustar a integer
        Dim Especie As Short = GenoType.Individuo(Evaluador).EspeciePasada
        Dim Profundidad As Byte = Gene(Especie).Profundidad
        Dim DireccionT As Byte, DireccionT2 As Byte
        Dim DireccionPropia As Byte
        Dim RelativoT As Byte
        Dim Direccion As Short = Gene(Especie).Direccion
        Dim RecorrerT As Byte
        ' Direccion must be 1 or -1. With 1 the rows run from 1 up to the count in
        ' Historial(Evaluado, 0, 0); with -1 they run from that count down to 1.
        If Math.Abs(Direccion) <> 1 Then Stop
        If Direccion = 1 Then
            RelativoT = 1
            RecorrerT = Historial(Evaluado, 0, 0)
        ElseIf Direccion = -1 Then
            RelativoT = Historial(Evaluado, 0, 0)
            RecorrerT = 1
        End If

        Dim Pasos As Byte
        Dim TipoBusquedaT As Byte
        Dim BuscadorT As Byte = 0

        Dim Varianza As Single = 0
        Dim BuscadorT2 As Byte
        Dim Evaluador2 As Short
        Dim Filtro1 As Byte
        Dim Filtro2 As Byte
        Dim ElementoDeLista As Long

        Dim Fx_Evaluado As Short
        Dim Max_Evaluado As Byte
        Dim EvaluaRivalDeEvaluado As Byte = Gene(Especie).EvaluaRivalDeEvaluado

        Dim NumDeQuien As Integer
        Dim SinPasado As Integer = 0
        Dim SurPosition As Integer = 0
        Fx_Evaluado = Gene(Especie).PropiaFx(13)
        Max_Evaluado = Gene(Especie).PropiaMax(13)
        Dim BuscadorElegido As Byte
        ' There are at most two passes over the same rows, using TipoBusqueda(0) and then
        ' TipoBusqueda(1). Contador is not reset between them, so Profundidad caps the rows used
        ' across both passes.
        Do
            TipoBusquedaT = Gene(Especie).TipoBusqueda(BuscadorT)
            If BuscadorT = 0 Then 'Mi pasado
                If Contador <> 0 Then Stop
                ' A first search type of 0 means no search at all; NumDeQuien = 256 later selects
                ' a random judgement and flags it.
                If TipoBusquedaT = 0 Then
                    NumDeQuien = 256
                    Exit Do
                End If
            ElseIf BuscadorT = 1 Then 'El pasado del otro
                If TipoBusquedaT = 0 Then 'solo mi pasado
                    Exit Do
                Else 'mi pasado o algún pasado (no se hace nunca la búsqueda del pasado del otro)
                    ' The second pass runs only for complementary types, 2 then 3 or 3 then 2, so
                    ' it visits just the rows the first pass skipped. After type 1, which already
                    ' took every row, or with a second type of 0, the loop ends.
                    BuscadorElegido = Gene(Especie).TipoBusqueda(0)
                    If BuscadorElegido = 1 Then 'solo pasado del otro
                        Exit Do
                    ElseIf BuscadorElegido = 2 Then
                        If TipoBusquedaT <> 3 Then Exit Do ' '3 = no del otro
                    ElseIf BuscadorElegido = 3 Then
                        If TipoBusquedaT <> 2 Then Exit Do ' '2 = sí del otro
                    End If
                End If
            Else
                Stop
            End If
            For ElementoDeLista = RelativoT To RecorrerT Step Direccion
                Pasos = 0
                ' Type 1 takes every row, type 2 only rows whose column 0 is the evaluator, and
                ' type 3 only rows whose column 0 is someone else.
                If TipoBusquedaT = 1 Then
                    Pasos = 1
                ElseIf TipoBusquedaT = 2 Then
                    If Historial(Evaluado, ElementoDeLista, 0) = Evaluador Then Pasos = 1
                ElseIf TipoBusquedaT = 3 Then
                    If Historial(Evaluado, ElementoDeLista, 0) <> Evaluador Then Pasos = 1
                Else
                    Stop
                End If

                If Pasos = 1 Then
                    DireccionPropia = Historial(Evaluado, ElementoDeLista, 4)
                    DireccionT = Historial(Evaluado, ElementoDeLista, 2)
                    ' With EvaluaRivalDeEvaluado = 1 the filters come from the counterpart's row,
                    ' found through columns 0 and 1, with the role flipped from 0 to 1 or 1 to 0.
                    ' Otherwise the evaluated's own row is used unchanged.
                    If EvaluaRivalDeEvaluado = 1 Then
                        Evaluador2 = Historial(Evaluado, ElementoDeLista, 0)
                        BuscadorT2 = Historial(Evaluado, ElementoDeLista, 1)
                        DireccionT2 = 1 - DireccionPropia
                    Else
                        Evaluador2 = Evaluado
                        BuscadorT2 = ElementoDeLista
                        DireccionT2 = DireccionPropia
                    End If
                    ' Column 5 holds the filter for the side named by DireccionT2 and column 6
                    ' holds the other side's; a zero in column 5 drops the row without counting
                    ' it.
                    If DireccionT2 = 0 Then
                        Filtro1 = Historial(Evaluador2, BuscadorT2, 5)
                        If Filtro1 = 0 Then Pasos = 0
                        Filtro2 = Historial(Evaluador2, BuscadorT2, 6)
                    ElseIf DireccionT2 = 1 Then
                        Filtro2 = Historial(Evaluador2, BuscadorT2, 5)
                        If Filtro2 = 0 Then Pasos = 0
                        Filtro1 = Historial(Evaluador2, BuscadorT2, 6)
                    End If
                    If Pasos = 1 Then
                        Varianza = Valorar(DireccionT, DireccionT2 + 1, Filtro1 - 1, Filtro2 - 1, Fx_Evaluado, Max_Evaluado)
                        Sumatorio = Sumatorio + Varianza
                        Contador = Contador + 1
                        ' A score inside the closed band Trigger(0) to Trigger(1) sets SurPosition
                        ' to 512, which ends both loops and makes that one score the judgement.
                        If Varianza >= Gene(Especie).Trigger(0) Then
                            If Varianza <= Gene(Especie).Trigger(1) Then
                                SurPosition = 512
                            End If
                        End If
                        ' Slot 0 keeps how many rows were used and slot Contador keeps the row
                        ' index, with 512 OR-ed in on the row that hit the trigger band.
                        HistorialEvaluacion(Evaluador, 0) = Contador
                        If Contador = 0 Then
                            Stop
                        End If
                        HistorialEvaluacion(Evaluador, Contador) = ElementoDeLista Or SurPosition
                    End If
                End If
                If (Contador = Profundidad) Or SurPosition Then Exit For
            Next
            BuscadorT = BuscadorT + 1
        Loop While Not ((Contador = Profundidad) Or (BuscadorT = 2) Or SurPosition)
        Dim AjustarATipoPredicado As Boolean = False
        Dim RacismoAjustado As Boolean = False
        Dim Resolucion As Decimal

        ' No search gives a random value rounded to one decimal. No usable row gives a fallback
        ' and the 512 no-past flag. Otherwise the result is the triggering score or the mean
        ' rounded to two decimals, e.g. (0.5 + 0.8 + 0.6) / 3 = 0.63.
        If NumDeQuien = 256 Then
            Resolucion = CDec(Math.Round(Rnd, 1))
        ElseIf Contador = 0 Then
            Resolucion = 1.1D
            ' Among the no-past cases, only this PropiaGrado fallback lets the later distortion
            ' and trembling apply; 1.1 and 1.2 are stored unchanged.
            If Gene(Especie).PropiaMax(11) = 0 Then
                Resolucion = Gene(Especie).PropiaGrado(11) / 10
                AjustarATipoPredicado = True
                RacismoAjustado = True
            ElseIf Gene(Especie).PropiaMax(11) = 1 Then
                Resolucion = 1.2D
            End If
            SinPasado = 512
        Else
            If SurPosition Then
                Resolucion = Varianza
                AjustarATipoPredicado = True
                RacismoAjustado = True
            Else
                Resolucion = Math.Round(Sumatorio / Contador, 2, MidpointRounding.AwayFromZero)
                AjustarATipoPredicado = True
                RacismoAjustado = True
            End If
        End If
        Promedios.Original = Resolucion
        Promedios.TrasRacismo = Resolucion
        ' Rounds to one decimal away from zero and scales by ten, so 0.65 becomes 0.7 and then 7.
        Dim aboti As Integer = CInt(Math.Round(Resolucion, 1, MidpointRounding.AwayFromZero) * 10)
        ' Original carries the no-search (256) and no-past (512) flags above the value, while
        ' TrasRacismo starts unflagged.
        HistorialVectores(Evaluador, 0).Original = aboti Or NumDeQuien Or SinPasado
        HistorialVectores(Evaluador, 0).TrasRacismo = aboti
        If My.Forms.Mundo_2.chkAzarMirando.Checked Then
            If NumDeQuien = 0 Then
                ' A judgement outside the trigger band, below Trigger(0) or from Trigger(1) up, is
                ' replaced by a random one.
                If Resolucion < Gene(Especie).Trigger(0) Or Resolucion >= Gene(Especie).Trigger(1) Then
                    ' The random replacement, from 0 to 10, carries the 512 flag and turns off
                    ' both later adjustments.
                    aboti = CLng(Int(Rnd() * 11)) Or 512
                    AjustarATipoPredicado = False
                    RacismoAjustado = False
                End If
            End If
        End If
        HistorialVectores(Evaluador, 0).TrasTembleque = aboti
        If My.Forms.Mundo_2.chkRacismo.Checked = False Then AjustarATipoPredicado = False
        If AjustarATipoPredicado Then
            ' Distortion is computed from the unrounded Resolucion. TrasRacismo gets the 256 flag,
            ' while TrasTembleque gets the plain value that trembling builds on.
            Promedios.TrasRacismo = CalcularDistorsion(Resolucion, Evaluador, Evaluado)
            aboti = CInt(Math.Round(Promedios.TrasRacismo, 1, MidpointRounding.AwayFromZero) * 10)
            HistorialVectores(Evaluador, 0).TrasRacismo = aboti Or 256
            HistorialVectores(Evaluador, 0).TrasTembleque = aboti
        End If
        ' RacismoAjustado gates trembling. With probability Trembling(0), the stored value is
        ' shifted by Trembling(1) times ten and clamped to 0..10: 7 with -0.3 becomes 4, and 9
        ' with 0.5 becomes 14 and then 10.
        If My.Forms.Mundo_2.chkTrembling.Checked = False Then RacismoAjustado = False
        If RacismoAjustado Then
            If Rnd() < Gene(Especie).Trembling(0) Then
                aboti = CInt(HistorialVectores(Evaluador, 0).TrasTembleque + (Gene(Especie).Trembling(1) * 10))
                If aboti < 0 Then
                    aboti = 0
                ElseIf aboti > 10 Then
                    aboti = 10
                End If
                HistorialVectores(Evaluador, 0).TrasTembleque = aboti Or 256
            End If
        End If
    End Function
    ''' <summary>
    ''' A positive Distorsion moves the judgement toward 1 by that fraction of 1 - Promedio, and a
    ''' negative one moves it toward 0 by that fraction of Promedio. For example, 0.6 with 0.5 gives
    ''' 0.8, and 0.6 with -0.5 gives 0.3.
    ''' </summary>
    Public Function CalcularDistorsion(ByVal Promedio As Single, ByVal Evaluador As Short, ByVal Evaluado As Short) As Single
        Dim Semejantismo As Double
        Dim Distorsion As Double
        Dim Racismo As Double
        Dim Procentaje As Double
        Semejantismo = CalcularSemejanza(GenoType.Individuo(Evaluador).EspeciePasada, GenoType.Individuo(Evaluado).EspeciePasada)

        Racismo = Gene(GenoType.Individuo(Evaluador).EspeciePasada).Racismo
        Distorsion = Math.Round(Semejantismo * Racismo, 2) ' se redondea para evitar que un dos decimales se convierta en tres
        Procentaje = 1 - Promedio
        If Distorsion < 0 Then Procentaje = Promedio
        CalcularDistorsion = Math.Round(Promedio + (Procentaje * Distorsion), 2, MidpointRounding.AwayFromZero)
    End Function

    ''' <summary>
    ''' Bits 4, 2 and 1 of RacismoRGB choose whether red, green and blue enter a Euclidean distance
    ''' between the two species' background colours; with no bit set the result is 1.
    ''' </summary>
    Public Function CalcularSemejanza(ByVal Especie1 As Integer, ByVal Especie2 As Integer) As Single
        Dim Color1 As Single
        Dim Color2 As Single
        Dim Diferencia As Single = 0
        If (RacismoRGB And 4) Then
            Color1 = Gene(Especie1).ColorinFondo.R
            Color2 = Gene(Especie2).ColorinFondo.R
            Diferencia = CSng((Color1 - Color2) ^ 2)
        End If
        If (RacismoRGB And 2) Then
            Color1 = Gene(Especie1).ColorinFondo.G
            Color2 = Gene(Especie2).ColorinFondo.G
            Diferencia = CSng(Diferencia + (Color1 - Color2) ^ 2)
        End If
        If (RacismoRGB And 1) Then
            Color1 = Gene(Especie1).ColorinFondo.B
            Color2 = Gene(Especie2).ColorinFondo.B
            Diferencia = CSng(Diferencia + (Color1 - Color2) ^ 2)
        End If
        ' The distance is divided by 438.21, rounded to two decimals and mapped by 1 - 2x, so
        ' identical colours give 1. For example, red alone at 255 against 0 gives 0.58 and a
        ' result of -0.16.
        Return CSng((Math.Round(Math.Sqrt(Diferencia) / 438.21, 2) * -2) + 1)
    End Function


End Module
