Public Class JuegosTests
    <Fact>
    Sub LaPrincipalListaLosJuegosYLlenaLasMatrices()
        Dim F As Form1 = Principal()
        Assert.Equal("Prisoner's dilemma", F.DataGridView0.Item(1, 1).Value)
        Assert.Equal("Stag hunt", F.DataGridView0.Item(1, 2).Value)
        Assert.Equal(5.0!, CSng(F.DataGridView1.Item(0, 1).Value))
        Assert.Equal("1", F.lblEquilibrios1.Text)
    End Sub
End Class
