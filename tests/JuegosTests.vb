''' <summary>
''' Checks the main window's list of games and payoff matrices, and the shared routines for payoffs,
''' numbering functions, equilibria and gene names. Each test first calls Principal so the main
''' window is open and the globals are filled. PagoJ1 returns a raw payoff when its last argument is
''' 0 and a rank from 0 to 1 when it is 1.
''' </summary>
Public Class JuegosTests
    <Fact>
    Sub LaPrincipalListaLosJuegosYLlenaLasMatrices()
        Dim F As Form1 = Principal()
        Assert.Equal("Prisoner's dilemma", F.DataGridView0.Item(1, 1).Value)
        Assert.Equal("Stag hunt", F.DataGridView0.Item(1, 2).Value)
        Assert.Equal(10.0!, PagoJ1(1, 1, 0, 0, 0))
        ' Matrix 0 shows the working copy, whatever game the other tests left chosen.
        Assert.Equal(PagoJ1(0, 1, 0, 0, 0), CSng(F.DataGridView1.Item(0, 1).Value))
        Assert.Equal(PagoJ2(0, 0, 1, 0, 0), CSng(F.DataGridView1.Item(3, 0).Value))
        Assert.NotEqual("", F.lblEquilibrios1.Text)
    End Sub

    <Fact>
    Sub LasFuncionesSeNumeranEnAmbosSentidos()
        Principal()
        ' Functions are numbered over the pairs with Ego + Alter at most 20: (0, 0) is 1 and (20,
        ' 0) is MaxFx.
        Assert.Equal(1, EgoAlter_to_Fx(0, 0))
        Assert.Equal(MaxFx, EgoAlter_to_Fx(20, 0))
        For Ego As Integer = 0 To 20
            For Alter As Integer = 0 To 20 - Ego
                Dim Fx As Integer = EgoAlter_to_Fx(Ego, Alter)
                Assert.Equal(Ego / 20.0!, Fx_to_EgoAlter(Fx, 0))
                ' Index 0 reads Ego and index 1 reads Alter, here from the twin Fx + MaxFx, so
                ' both halves of the numbering give back the pair.
                Assert.Equal(Alter / 20.0!, Fx_to_EgoAlter(Fx + MaxFx, 1))
            Next
        Next
    End Sub

    <Fact>
    Sub LosRangosYLosGemelosNegados()
        Principal()
        ' Prisoner's dilemma, player 1: 10 > 6 > 2 > 0.
        Assert.Equal(1.0!, PagoJ1(1, 1, 0, 0, 1))
        ' 6 is second of four values, two steps up out of three, so its rank is 0.67.
        Assert.Equal(0.67!, PagoJ1(1, 0, 0, 0, 1))
        Assert.Equal(0.0!, PagoJ1(1, 0, 1, 0, 1))
        ' Equity of payoffs 0 and 10: 5 - 10.
        Assert.Equal(-5.0!, PagoJ3(1, 0, 1, 0))
        ' Sampling every 23rd function, a twin above MaxFx negates a raw payoff and turns a rank r
        ' into 1 - r, compared to two decimals.
        For Fx As Integer = 1 To MaxFx Step 23
            Assert.Equal(-PagoJ2(1, 0, 1, Fx, 0), PagoJ2(1, 0, 1, Fx + MaxFx, 0))
            Assert.Equal(1 - PagoJ1(1, 1, 1, Fx, 1), PagoJ1(1, 1, 1, Fx + MaxFx, 1), 2)
        Next
    End Sub

    <Fact>
    Sub ElDilemaTieneUnEquilibrioQueElAltruismoCambia()
        Principal()
        ' With the selfish function MaxFx for both players, entry 1 gives row 1, column 1; with
        ' pure Alter it moves to row 0, column 0. Entry 0 holds 1 both times.
        BuscarEquilibrios_1(1, MaxFx, MaxFx, True, True, 10, 10, 0, False, -1)
        Assert.Equal(1, Equilibrio(0).F)
        Assert.Equal(1, Equilibrio(1).F) : Assert.Equal(1, Equilibrio(1).C)
        Dim Altruista As Integer = EgoAlter_to_Fx(0, 20)
        BuscarEquilibrios_1(1, Altruista, Altruista, True, True, 10, 10, 0, False, -1)
        Assert.Equal(1, Equilibrio(0).F)
        Assert.Equal(0, Equilibrio(1).F) : Assert.Equal(0, Equilibrio(1).C)
    End Sub

    <Fact>
    Sub ElNombreDeCadaMutacion()
        Principal()
        ' The same numbers name the genes a mutation can touch; 97 is also the upper bound the
        ' mutation test allows.
        Assert.Equal("AjenaFx(1)", NombreGen(40))
        Assert.Equal("AjenaGrado(13)", NombreGen(83))
        Assert.Equal("Trembling(1)", NombreGen(97))
    End Sub
End Class
