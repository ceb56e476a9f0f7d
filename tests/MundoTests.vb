Public Class MundoTests
    <Fact>
    Sub UnMundoNuevoJuegaUnaGeneracion()
        Dim M As Mundo_2 = Mundo()
        Pulsar(M.cmdNuevoMundo, MouseButtons.Left)
        Assert.Equal(0, Generacion)
        Pulsar(M.cmdJugar, MouseButtons.Right)
        Assert.Equal("1", M.lblGeneracion.Text)
        Assert.True(Cuota(1, 0, 0) > 0)
        Assert.Contains(Individuo.Skip(1), Function(i) i.Puntos > 0)
    End Sub

    <Fact>
    Sub InspeccionarUnaCeldaTambienEnLaVistaDeClases()
        Dim M As Mundo_2 = Mundo()
        Pulsar(M.cmdJugar, MouseButtons.Right)
        Disparar(M.DataGridView1, "OnCellClick", New DataGridViewCellEventArgs(3, 2))
        Assert.Equal("66", M.DataGridView4.Columns(0).HeaderText)
        Assert.Equal(Historial(66, 0, 0), M.DataGridView3.RowCount)
        M.RadioButton13.PerformClick()
        Disparar(M.DataGridView1, "OnCellClick", New DataGridViewCellEventArgs(4, 2))
        Assert.Equal("67", M.DataGridView4.Columns(0).HeaderText)
        M.RadioButton12.PerformClick()
        ' The next generation lists the central player's new plays.
        Pulsar(M.cmdJugar, MouseButtons.Right)
        Assert.Equal(Historial(67, 0, 0), M.DataGridView3.RowCount)
        Assert.Equal(0, M.DataGridView5.RowCount)
    End Sub

    <Fact>
    Sub LasTresReglasDeTransicionJueganUnaGeneracion()
        Dim M As Mundo_2 = Mundo()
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
        Disparar(B.txtJugador, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Assert.Equal("100", M.DataGridView4.Columns(0).HeaderText)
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
        ConArchivo(Ruta, AddressOf M.cmdSaveWorldSettings.PerformClick)
        M.RadioButton09.Checked = True
        M.chkRacismo.Checked = False
        M.txtReplicExp.Text = "1"
        ConArchivo(Ruta, AddressOf M.cmdLoadWorldSettings.PerformClick)
        Assert.True(M.RadioButton10.Checked)
        Assert.True(M.chkRacismo.Checked)
        Assert.Equal("2", M.txtReplicExp.Text)
        M.RadioButton09.Checked = True
        M.chkRacismo.Checked = False
        M.txtReplicExp.Text = "1"
    End Sub
End Class
