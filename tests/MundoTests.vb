''' <summary>
''' Drives the World window as a user does, through Pulsar and Disparar, and reads the program's
''' shared globals (Generacion, Individuo, Gene, Cuota) directly. A right press on cmdJugar plays
''' one generation, a left press starts or stops the timer, and cmdNuevoMundo makes a new world. All
''' tests share the one open World in sequence, so several put back what they change: pool counts,
''' neighbourhood size, view, minimum and file settings. Individuals are indexed from 1, so index 0
''' is skipped.
''' </summary>
Public Class MundoTests
    <Fact>
    Sub UnMundoNuevoJuegaUnaGeneracion()
        Dim M As Mundo_2 = Mundo()
        Pulsar(M.cmdNuevoMundo, MouseButtons.Left)
        ' A new world restarts the count at 0. One played generation must leave a positive Cuota
        ' and at least one scored individual.
        Assert.Equal(0, Generacion)
        Pulsar(M.cmdJugar, MouseButtons.Right)
        Assert.Equal("1", M.lblGeneracion.Text)
        Assert.True(Cuota(1, 0, 0) > 0)
        Assert.Contains(Individuo.Skip(1), Function(i) i.Puntos > 0)
    End Sub

    <Fact>
    Sub ElRelojJuegaHastaLaPausa()
        Dim M As Mundo_2 = Mundo()
        Dim Antes As Short = Generacion
        ' Under Mono DoEvents does not return while the 40 ms timer keeps firing, so the press and
        ' the ticks are raised without it.
        Dim Izquierdo As New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)
        Disparar(M.cmdJugar, "OnMouseDown", Izquierdo, False)
        Assert.True(M.tmrCheca.Enabled)
        Assert.Equal("||", M.cmdJugar.Text)
        ' Each tick plays one generation, hence Antes + 2 below.
        Disparar(M.tmrCheca, "OnTick", EventArgs.Empty, False)
        Disparar(M.tmrCheca, "OnTick", EventArgs.Empty, False)
        Disparar(M.cmdJugar, "OnMouseDown", Izquierdo, False)
        Assert.False(M.tmrCheca.Enabled)
        Assert.Equal(">", M.cmdJugar.Text)
        Assert.Equal(Antes + 2, Generacion)
        Assert.Equal(CStr(Generacion), M.lblGeneracion.Text)
    End Sub

    <Fact>
    Sub UnMundoNuevoConLasEstrategiasEditadasSegunSuPeso()
        Dim M As Mundo_2 = Mundo()
        ' Pool slots GenePoolBuffer + 1 to 20 weight the strategies a right-pressed new world
        ' draws from. Only 3 and 7 get weight here, so every living cell must be one of them.
        For k As Integer = 1 To 20
            Gene(GenePoolBuffer + k).Individuos = If(k = 3 Or k = 7, 50, 0)
        Next
        Pulsar(M.cmdNuevoMundo, MouseButtons.Right)
        Dim Vivos = Individuo.Skip(1).Take(XnYn)
        Assert.All(Vivos, Sub(i) Assert.Contains(i.EspeciePresente, {3S, 7S}))
        Assert.Contains(Vivos, Function(i) i.EspeciePresente = 7)
        ' With no key held every individual is of caste 2.
        Assert.All(Vivos, Sub(i) Assert.Equal(CByte(2), i.CastaPresente))
        ' Equal weights and a plain new world leave the next tests a default world.
        For k As Integer = 1 To 20
            Gene(GenePoolBuffer + k).Individuos = 5
        Next
        Pulsar(M.cmdNuevoMundo, MouseButtons.Left)
    End Sub

    <Fact>
    Sub LosVecindariosYElPatronDeImitacion()
        Dim M As Mundo_2 = Mundo()
        ' The cell at row 5, column 6 of a map Xn wide. Its neighbours are found by whole rows of
        ' Xn, so Vecindario(Centro, 1, 2, 0) is Centro - Xn, the cell one row up.
        Dim Centro As Integer = 5 * Xn + 6
        M.RadioButton01.PerformClick()
        Assert.Equal(5, TamanioVecindario)
        Assert.Equal(5, M.DataGridView9.SelectedCells.Count)
        Assert.NotEqual(0, Vecindario(Centro, 1, 2, 1))
        Assert.Equal(0, Vecindario(Centro, 1, 1, 1))
        Assert.Equal(Centro - Xn, Vecindario(Centro, 1, 2, 0))
        M.RadioButton03.PerformClick()
        Assert.Equal(25, TamanioVecindario)
        Assert.NotEqual(0, Vecindario(Centro, 0, 0, 2))
        ' A corner taken out of the 5 x 5 pattern is no longer imitated.
        M.DataGridView9.Rows(0).Cells(0).Selected = False
        ' The grid reads its selection again only on the mouse-up. After it, the last index 2, the
        ' imitation pattern, loses the corner, while index 1 still holds it.
        Disparar(M.DataGridView9, "OnCellMouseUp", New DataGridViewCellMouseEventArgs(0, 0, 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)))
        Assert.Equal(0, Vecindario(Centro, 0, 0, 2))
        Assert.NotEqual(0, Vecindario(Centro, 0, 0, 1))
        Pulsar(M.cmdJugar, MouseButtons.Right)
        Assert.True(Cuota(Generacion, 0, 0) > 0)
        ' Size 9 is put back for the tests that follow.
        M.RadioButton02.PerformClick()
        Assert.Equal(9, TamanioVecindario)
    End Sub

    <Fact>
    Sub PintarUnSectorDeUnaClase()
        Dim M As Mundo_2 = Mundo()
        Pulsar(M.cmdNuevoMundo, MouseButtons.Left)
        ' Switches the map to the class view, where a paint stroke sets castes.
        M.RadioButton13.PerformClick()
        ' Picks a caste from the list on the right, as a click on its row does.
        Dim Clase = Sub(n As Integer)
                        M.DataGridView7.CurrentCell = M.DataGridView7.Item(1, n)
                        Disparar(M.DataGridView7, "OnCellClick", New DataGridViewCellEventArgs(1, n))
                    End Sub
        Clase(3)
        Assert.Equal(3, CInt(M.DataGridView7.Item(1, 0).Value))
        ' Every second column of every row.
        M.hsbStepX.Value = 2
        ' A double click paints the chosen caste with the column step: step 2 hits columns 1, 3,
        ' …, so individual 1 and Xn + 3 become 3 and individual 2 stays 2.
        Disparar(M.lblStepXY, "OnDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 1, 1, 0))
        Assert.Equal(CByte(3), Individuo(1).CastaPresente)
        Assert.Equal(CByte(2), Individuo(2).CastaPresente)
        Assert.Equal(CByte(3), Individuo(Xn + 3).CastaPresente)
        M.hsbStepX.Value = 1
        ' A long press from one cell to another fills the rectangle between them.
        Clase(11)
        Dim Raton As New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)
        Disparar(M.DataGridView1, "OnCellMouseDown", New DataGridViewCellMouseEventArgs(2, 1, 1, 1, Raton))
        ' The pause makes the press a long one, which fills a rectangle instead of a cell.
        Threading.Thread.Sleep(600)
        M.DataGridView1.CurrentCell = M.DataGridView1.Item(4, 2)
        Disparar(M.DataGridView1, "OnCellMouseUp", New DataGridViewCellMouseEventArgs(4, 2, 1, 1, Raton))
        ' Grid cell (column c, row r) is individual r * Xn + c + 1. The stroke from (2, 1) to (4,
        ' 2) covers 2 * Xn + 5 and Xn + 3 but not 2 * Xn + 6. Caste 11 leaves the cells it covers
        ' with the dead genome.
        Assert.Equal(CByte(11), Individuo(2 * Xn + 5).CastaPresente)
        Assert.Equal(GeneMorto, CInt(Individuo(Xn + 3).EspeciePresente))
        Assert.Equal(CByte(2), Individuo(2 * Xn + 6).CastaPresente)
        ' Caste 2 over the whole map, and a new world gives the dead cells a genome again.
        Clase(2)
        Disparar(M.lblStepXY, "OnDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 1, 1, 0))
        ' The map goes back to its usual view before the next tests.
        M.RadioButton12.PerformClick()
        Pulsar(M.cmdNuevoMundo, MouseButtons.Left)
        Assert.NotEqual(GeneMorto, CInt(Individuo(Xn + 3).EspeciePresente))
    End Sub

    <Fact>
    Sub LaFuncionDelUsuarioReevaluaLasJugadas()
        Dim M As Mundo_2 = Mundo()
        Pulsar(M.cmdJugar, MouseButtons.Right)
        ' A click on a cell lists its plays in DataGridView3, whose column 15 holds the rating
        ' under the user's function.
        Disparar(M.DataGridView1, "OnCellClick", New DataGridViewCellEventArgs(10, 10))
        Dim Valores = Function() Enumerable.Range(0, M.DataGridView3.RowCount).Select(Function(r) CSng(M.DataGridView3.Item(15, r).Value)).ToArray()
        M.txtFx1.Text = CStr(MaxFx)
        M.chkMaximizer1.Checked = True
        Disparar(M.chkMaximizer1, "OnClick", EventArgs.Empty)
        Dim Antes() As Single = Valores()
        ' Ego and Alter to 0 leave pure equity, which rates the plays otherwise.
        For Each Barra As HScrollBar In {M.hsbEgo1, M.hsbAlter1}
            ' Dropping both bars to 0 rewrites the box to function EgoAlter_to_Fx(0, 0) and rates
            ' the listed plays again.
            Disparar(Barra, "OnScroll", New ScrollEventArgs(ScrollEventType.EndScroll, 0))
        Next
        Assert.Equal(CStr(EgoAlter_to_Fx(0, 0)), M.txtFx1.Text)
        Dim Equidad() As Single = Valores()
        Assert.NotEqual(Antes, Equidad)
        ' A refused entry leaves that function in the box, and a click on the map rates with it.
        M.txtFx1.Text = "abc"
        ' Setting Text from code clears Modified, so it is set back as typing would leave it.
        M.txtFx1.Modified = True
        Disparar(M.txtFx1, "OnLeave", EventArgs.Empty)
        Assert.Equal(CStr(EgoAlter_to_Fx(0, 0)), M.txtFx1.Text)
        Disparar(M.DataGridView1, "OnCellClick", New DataGridViewCellEventArgs(10, 10))
        Assert.Equal(Equidad, Valores())
    End Sub

    <Fact>
    Sub MuerenLosQueNoLleganAlMinimoYMutanAlgunos()
        Dim M As Mundo_2 = Mundo()
        ' Sets the minimum through its bar, makes a new world, plays one generation and returns
        ' the Cuota of generation 1.
        Dim Jugadas = Function(Minimo As Integer) As Single
                          M.hsbMinimoVivir.Value = Minimo
                          Disparar(M.hsbMinimoVivir, "OnScroll", New ScrollEventArgs(ScrollEventType.EndScroll, Minimo))
                          Pulsar(M.cmdNuevoMundo, MouseButtons.Left)
                          Pulsar(M.cmdJugar, MouseButtons.Right)
                          Return Cuota(1, 0, 0)
                      End Function
        Dim Todas As Single = Jugadas(0)
        ' A minimum of 10 points a play is above almost every average, so most stop playing early.
        Assert.True(Jugadas(100) < Todas / 2)
        ' The bar value is read in tenths: 100 gives a minimum of 10.
        Assert.Equal(10.0!, MinimoParaVivir)
        ' A milder minimum of 4 is left for the tests that follow.
        Jugadas(40)
        ' With mutations off the list of mutants stays empty; on, it fills.
        Mutantes(1, 0) = 0
        M.chkMutaciones.Checked = False
        Pulsar(M.cmdJugar, MouseButtons.Right)
        Assert.Equal(0S, Mutantes(1, 0))
        M.chkMutaciones.Checked = True
        Pulsar(M.cmdJugar, MouseButtons.Right)
        Assert.InRange(Mutantes(1, 0), 1S, CShort(XnYn))
        ' Column 1 holds a gene number, at most 97, the highest the gene names reach.
        Assert.InRange(Mutantes(1, 1), 0S, 97S)
    End Sub

    <Fact>
    Sub InspeccionarUnaCeldaTambienEnLaVistaDeClases()
        Dim M As Mundo_2 = Mundo()
        Pulsar(M.cmdJugar, MouseButtons.Right)
        Disparar(M.DataGridView1, "OnCellClick", New DataGridViewCellEventArgs(3, 2))
        Assert.Equal("66", M.DataGridView4.Columns(0).HeaderText)
        ' Cell (3, 2) is individual 66, and the list holds as many plays as Historial(66, 0, 0)
        ' counts.
        Assert.Equal(Historial(66, 0, 0), M.DataGridView3.RowCount)
        M.RadioButton13.PerformClick()
        ' The class view keeps the same cell numbering: (4, 2) is 67.
        Disparar(M.DataGridView1, "OnCellClick", New DataGridViewCellEventArgs(4, 2))
        Assert.Equal("67", M.DataGridView4.Columns(0).HeaderText)
        M.RadioButton12.PerformClick()
        ' The next generation lists the central player's new plays.
        Pulsar(M.cmdJugar, MouseButtons.Right)
        Assert.Equal(Historial(67, 0, 0), M.DataGridView3.RowCount)
        Assert.Equal(0, M.DataGridView5.RowCount)
    End Sub

    <Fact>
    Sub ElAzarCondicionadoCambiaLosJuiciosFueraDeLaBanda()
        Dim M As Mundo_2 = Mundo()
        Pulsar(M.cmdJugar, MouseButtons.Right)
        Dim Evaluador As Short = 1
        ' Finds the first individual whose last strategy has a search type set. The loop relies on
        ' one existing.
        While Gene(Individuo(Evaluador).EspeciePasada).TipoBusqueda(0) = 0 : Evaluador += 1 : End While
        Dim Estrategia As Especie = Gene(Individuo(Evaluador).EspeciePasada)
        ' The strategy is shared by every individual of its species, so its thresholds are copied
        ' here and restored afterwards.
        Dim Antes() As Single = CType(Estrategia.Trigger.Clone(), Single())
        M.chkAzarMirando.Checked = True
        ' Every judgement lies from 0 to 1.2: below the band 2 to 3 it is drawn at random (512),
        ' inside the band 0 to 2 it stays.
        For Each Banda As Single() In {New Single() {2, 3}, New Single() {0, 2}}
            Estrategia.Trigger = Banda
            Promedios(Evaluador, Evaluador + 1S)
            ' Bit 512 of TrasTembleque marks a judgement drawn at random. It must be set only for
            ' the band 2 to 3.
            Assert.Equal(Banda(0) = 2, (HistorialVectores(Evaluador, 0).TrasTembleque And 512) <> 0)
        Next
        Estrategia.Trigger = Antes
        M.chkAzarMirando.Checked = False
    End Sub

    <Fact>
    Sub LasTresReglasDeTransicionJueganUnaGeneracion()
        Dim M As Mundo_2 = Mundo()
        ' Ends on RadioButton09, the rule the file-settings test also restores.
        For Each Regla As RadioButton In {M.RadioButton10, M.RadioButton11, M.RadioButton09}
            Regla.Checked = True
            Dim Antes As Short = Generacion
            Pulsar(M.cmdJugar, MouseButtons.Right)
            Assert.Equal(CStr(Antes + 1), M.lblGeneracion.Text)
            Assert.True(Cuota(Generacion, 0, 0) > 0)
        Next
    End Sub

    <Fact>
    Sub LaBusquedaMarcaLaCeldaEscrita()
        Dim M As Mundo_2 = Mundo()
        Dim B As Busquedas = Global.WindowsApplication3.My.MyProject.Forms.Busquedas
        B.Show()
        B.txtJugador.Text = "100"
        ' Enter searches what was typed, and the World then inspects that cell.
        Disparar(B.txtJugador, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Assert.Equal("100", M.DataGridView4.Columns(0).HeaderText)
        ' An empty box, a word or a number off the map is not searched.
        For Each Texto As String In {"", "abc", CStr(XnYn + 1)}
            B.txtJugador.Text = Texto
            Disparar(B.txtJugador, "OnKeyDown", New KeyEventArgs(Keys.Enter))
            Assert.Equal("100", M.DataGridView4.Columns(0).HeaderText)
        Next
        B.Close()
    End Sub
End Class

Public Class ArchivoDeMundoTests
    <Fact>
    Sub GuardarYCargarLosAjustesDelMundo()
        Dim M As Mundo_2 = Mundo()
        Dim Ruta As String = IO.Path.Combine(IO.Path.GetTempPath(), "mundo_prueba.wld")
        IO.File.Delete(Ruta)
        M.RadioButton10.Checked = True
        M.chkRacismo.Checked = True
        M.txtReplicExp.Text = "2"
        ' ConArchivo answers the save dialog with Ruta. The controls are then changed so that
        ' loading must bring the saved values back.
        ConArchivo(Ruta, AddressOf M.cmdSaveWorldSettings.PerformClick)
        M.RadioButton09.Checked = True
        M.chkRacismo.Checked = False
        M.txtReplicExp.Text = "1"
        ConArchivo(Ruta, AddressOf M.cmdLoadWorldSettings.PerformClick)
        Assert.True(M.RadioButton10.Checked)
        Assert.True(M.chkRacismo.Checked)
        Assert.Equal("2", M.txtReplicExp.Text)
        ' Defaults are put back because the World stays open for the other tests.
        M.RadioButton09.Checked = True
        M.chkRacismo.Checked = False
        M.txtReplicExp.Text = "1"
    End Sub
End Class
