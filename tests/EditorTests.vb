''' <summary>
''' xUnit tests drive the strategy editor through its grids, scroll bar and file buttons, then check
''' the shared Gene and Individuo arrays. The first test compares both function grids with the
''' central player's species. It then copies that genome into a pool slot and, if there are any
''' mutant rows, loads a mutant. The second test loads two players through the end of a scroll. The
''' file test saves, spoils and reloads one pool gene, then reads a copy without its Racismo lines
''' through the older reader.
''' </summary>
Public Class EditorTests
    <Fact>
    Sub ElEditorMuestraElGenomaYGuardaEnUnaRanura()
        Dim M As Mundo_2 = Mundo()
        Dim E As frmFuncion_Funciones_7 = Editor()
        ' The header of the world grid's first column holds the central player's number, and that
        ' player's EspeciePasada is the gene the editor is expected to show.
        Dim Central As Short = CShort(M.DataGridView4.Columns(0).HeaderText)
        Dim Especie As Short = Individuo(Central).EspeciePasada
        Assert.Equal(14, E.DataGridView1.ColumnCount)
        For c As Integer = 0 To 13
            Assert.Equal(Gene(Especie).PropiaFx(c), CInt(E.DataGridView1.Item(c, 1).Value))
            Assert.Equal(Gene(Especie).AjenaFx(c), CInt(E.DataGridView2.Item(c, 1).Value))
        Next
        ' Pool row 1 stands for gene GenePoolBuffer + 2, which the asserts after the click read.
        Assert.Equal("No name 2", E.DataGridView5.Item(3, 1).Value)
        ' Column 1 of the pool stores the editor's genome in that slot.
        Disparar(E.DataGridView5, "OnCellClick", New DataGridViewCellEventArgs(1, 1))
        Assert.Equal(Gene(Especie).PropiaFx(5), Gene(GenePoolBuffer + 2).PropiaFx(5))
        Assert.Equal(Gene(Especie).Profundidad, Gene(GenePoolBuffer + 2).Profundidad)
        ' A row of the mutants loads that player.
        If E.DataGridView6.RowCount > 0 Then
            Disparar(E.DataGridView6, "OnCellClick", New DataGridViewCellEventArgs(0, 0))
            Assert.Equal(CStr(E.DataGridView6.Item(0, 0).Value), E.txtJugador.Text)
        End If
        E.Close()
    End Sub

    <Fact>
    Sub LaBarraDelJugadorCargaSuGenomaAlTerminar()
        Dim E As frmFuncion_Funciones_7 = Editor()
        Dim Fx = Function(j As Short) Gene(Individuo(j).EspeciePasada).PropiaFx(0)
        Dim Otro As Short = 2
        ' Otro is the first player after 1 whose first Fx differs, e.g. 4 if players 2 and 3 share
        ' player 1's value, so the second load shows in txtFx1.
        While Fx(Otro) = Fx(1) : Otro += 1 : End While
        ' Under Mono every scroll event, the end of a scroll included, comes with OldValue -1.
        For Each Jugador As Short In {1S, Otro}
            Disparar(E.hsbJugador0, "OnScroll", New ScrollEventArgs(ScrollEventType.EndScroll, -1, Jugador))
            Assert.Equal(CStr(Jugador), E.txtJugador.Text)
            Assert.Equal(CStr(Fx(Jugador)), E.txtFx1.Text)
        Next
        E.Close()
    End Sub
End Class

Public Class ArchivoDeEstrategiasTests
    <Fact>
    Sub GuardarYCargarLas20Estrategias()
        Dim E As frmFuncion_Funciones_7 = Editor()
        Dim Ruta As String = IO.Path.Combine(IO.Path.GetTempPath(), "estrategias_prueba.txt")
        IO.File.Delete(Ruta)
        Dim Fx As Integer = Gene(GenePoolBuffer + 7).AjenaFx(3), Nombre As String = Gene(GenePoolBuffer + 7).Nombre
        ConArchivo(Ruta, AddressOf E.cmdSave.PerformClick)
        ' Fx Mod 462 + 1 always changes a value in 1 to 462, e.g. 10 becomes 11 and 462 becomes 1.
        Gene(GenePoolBuffer + 7).AjenaFx(3) = Fx Mod 462 + 1
        Gene(GenePoolBuffer + 7).Nombre = "x"
        ConArchivo(Ruta, AddressOf E.cmdLoad.PerformClick)
        Assert.Equal(Fx, Gene(GenePoolBuffer + 7).AjenaFx(3))
        Assert.Equal(Nombre, E.DataGridView5.Item(3, 6).Value)
        ' "Read 0" reads the older layout, without the Racismo lines, and derives Racismo.
        Dim Viejo As String = Ruta & ".old"
        Dim Lineas As List(Of String) = IO.File.ReadAllLines(Ruta).ToList()
        ' The loop runs backwards so that removing a Racismo line and the line after it does not
        ' shift lines still to be visited.
        For i As Integer = Lineas.Count - 1 To 0 Step -1
            If Lineas(i).StartsWith(".Racismo") Then Lineas.RemoveRange(i, 2)
        Next
        IO.File.WriteAllLines(Viejo, Lineas)
        Gene(GenePoolBuffer + 7).Nombre = "x"
        ConArchivo(Viejo, AddressOf E.cmdRead0.PerformClick)
        Assert.Equal(Nombre, E.DataGridView5.Item(3, 6).Value)
        Assert.Equal(Gene(GenePoolBuffer + 7).AjenaGrado(13) / 10 - 1, Gene(GenePoolBuffer + 7).Racismo, 3)
        E.Close()
    End Sub
End Class
