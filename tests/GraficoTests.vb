''' <summary>
''' Checks the chart window that the World opens. It plays two generations, opens the chart and
''' counts its boxes. It then checks that unticking castes redraws the picture and that saving
''' writes an image as wide as the shown one. Last, after two new worlds and a reactivation, it
''' checks that unticking and reticking a caste gives the same picture again. Distintos compares the
''' pictures taken before and after each step.
''' </summary>
Public Class GraficoTests
    <Fact>
    Sub ElGraficoMuestraSelectoresCastasYEspecies()
        Dim M As Mundo_2 = Mundo()
        Pulsar(M.cmdJugar, MouseButtons.Right)
        Pulsar(M.cmdJugar, MouseButtons.Right)
        M.cmdChart.PerformClick()
        Application.DoEvents()
        Dim G As Form4 = Global.WindowsApplication3.My.MyProject.Forms.Form4
        Dim Casillas = G.Controls.OfType(Of CheckBox)().ToList()
        ' The boxes come in a fixed order: three first, then the ten caste boxes the loop below
        ' unticks, then 21 more.
        Assert.Equal(3 + 10 + 21, Casillas.Count)
        ' A copy is kept because redrawing may paint into the same Image object, and comparing an
        ' image with itself would never differ.
        Dim Antes As Bitmap = CType(G.PictureBox1.Image.Clone(), Bitmap)
        ' Unticking every caste leaves only the axes.
        For Each Casta As CheckBox In Casillas.Skip(3).Take(10)
            Disparar(Casta, "OnClick", EventArgs.Empty)
        Next
        Assert.True(Distintos(Antes, CType(G.PictureBox1.Image, Bitmap)))
        Dim Ruta As String = IO.Path.Combine(IO.Path.GetTempPath(), "grafico_prueba.jpg")
        ' Deleting first keeps a file left by an earlier run from passing the width check.
        IO.File.Delete(Ruta)
        ConArchivo(Ruta, AddressOf G.btnSavePicture.PerformClick)
        Using Imagen As Image = Image.FromFile(Ruta)
            Assert.Equal(G.PictureBox1.Image.Width, Imagen.Width)
        End Using
        ' Back on the chart after a new world, only that world's curves are drawn, as two clicks
        ' on a caste's box draw them afresh.
        Dim Casta2 As CheckBox = Casillas(4)
        Disparar(Casta2, "OnClick", EventArgs.Empty)
        ' The first pass makes a world and plays two generations, the second makes another and
        ' plays one, and each pass activates the chart as returning to it does.
        For Each Jugadas As Integer In {2, 1}
            Pulsar(M.cmdNuevoMundo, MouseButtons.Left)
            For j As Integer = 1 To Jugadas
                Pulsar(M.cmdJugar, MouseButtons.Right)
            Next
            Disparar(G, "OnActivated", EventArgs.Empty)
        Next
        Dim Reactivado As Bitmap = CType(G.PictureBox1.Image.Clone(), Bitmap)
        Disparar(Casta2, "OnClick", EventArgs.Empty)
        Disparar(Casta2, "OnClick", EventArgs.Empty)
        Assert.False(Distintos(Reactivado, CType(G.PictureBox1.Image, Bitmap)))
        G.Close()
    End Sub

    ''' <summary>
    ''' Reads every second pixel in both directions, a quarter of them (a 100 x 100 image costs
    ''' 2,500 reads), and returns True at the first mismatch. B must be at least as large as A.
    ''' </summary>
    Private Function Distintos(ByVal A As Bitmap, ByVal B As Bitmap) As Boolean
        For x As Integer = 0 To A.Width - 1 Step 2
            For y As Integer = 0 To A.Height - 1 Step 2
                If A.GetPixel(x, y) <> B.GetPixel(x, y) Then Return True
            Next
        Next
        Return False
    End Function
End Class
