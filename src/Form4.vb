''' <summary>
''' Charts the recorded simulation history on bitmap1: caste cooperation ratios and species
''' population shares per generation as line curves, plus the current generation's first 20 species
''' entries as coloured bars. Load builds the selector, caste and species check boxes, the axis
''' captions and the bar labels, then draws. Every redraw goes through RedibujarTodo, which lays the
''' axes and then the curves chosen by the selectors. All drawing shares one world transform, where
''' X is the generation (0 to 1000) and Y runs from 0 to 500 for 0 to 100 %. Clicking the chart
''' shows a copy with a vertical marker line, and the shown image can be saved as JPEG.
''' </summary>
Public Class Form4
    ''' <summary>
    ''' The one surface for axes and curves, sized to PictureBox1 in Load and reused by every
    ''' handler.
    ''' </summary>
    Dim bitmap1 As Bitmap
    Dim PenEjes As New Pen(Color.Black, 2)
    ''' <summary>
    ''' Entries 0 to 10 are the percentage captions and entries 11 to 21 are the generation
    ''' captions.
    ''' </summary>
    Dim lblRotulo(21) As Label
    Dim chkEspecie(21) As CheckBox
    ''' <summary>
    ''' Castes 1 to 10; index 0 is left empty.
    ''' </summary>
    Dim chkCasta(10) As CheckBox
    ''' <summary>
    ''' One bar per entry 1 to 20 of the current generation's Recuento row; these are labels, not
    ''' pixels on bitmap1.
    ''' </summary>
    Dim lblBarra(19) As Label
    ''' <summary>
    ''' Index 0 turns on caste curves, 1 species curves and 2 the bars; each box's Tag holds its
    ''' index.
    ''' </summary>
    Dim chkSelector(2) As CheckBox
    Dim ColorFondo As Color = Color.White

    Private Sub Form4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        bitmap1 = New Bitmap(Me.PictureBox1.Width, Me.PictureBox1.Height)
        PonerRotulos()
        PonerBarrasEspecies()
        Dim g As Graphics = Graphics.FromImage(bitmap1)
        g.Clear(ColorFondo)
        ' The argument contains both "Bitmap" and "Barras", so both halves of RedibujarTodo run.
        RedibujarTodo("BitmapBarras")
    End Sub

    Private Sub Form4_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        ' The world may have moved on since the last drawing, so its curves are cleared first.
        Dim g As Graphics = Graphics.FromImage(bitmap1)
        g.Clear(ColorFondo)
        g.Dispose()
        RedibujarTodo("BitmapBarras")
    End Sub

    Private Sub RedibujarTodo(ByVal Pintados As String)
        ' Curves are drawn over whatever bitmap1 holds, so callers clear it first when the
        ' selection or the world changes.
        If Pintados.Contains("Bitmap") Then
            DibujarEjes()
            If chkSelector(0).Checked = True Then RegistroCoopCastas()
            If chkSelector(1).Checked = True Then RegistroExitoEspecies()
            ' Reassigning the image also replaces any marked copy that PictureBox1_MouseDown put
            ' on show.
            PictureBox1.Image = bitmap1
        End If
        If Pintados.Contains("Barras") Then
            ' Only the bar values are refreshed here; showing or hiding the bars is done in
            ' chkSelector_Click.
            If chkSelector(2).Checked = True Then PintarBarrasEspecies()
        End If
    End Sub

    ''' <summary>
    ''' Creates the selectors, the caste and species check boxes and the axis captions: 0 to 100 %
    ''' every 10 % beside the Y axis and generations 0 to 1000 every 100 under the X axis, placed
    ''' with the transform of DibujarEjes.
    ''' </summary>
    Private Sub PonerRotulos()
        Dim Textos() As String = {"Castes: cooperation", "Species: % of population", "Species: bars"}
        For i As Byte = 0 To 2
            chkSelector(i) = New CheckBox()
            chkSelector(i).Text = Textos(i)
            chkSelector(i).Tag = i
            chkSelector(i).Size = New Size(170, 20)
            chkSelector(i).Location = New Point(btnSavePicture.Right + 20 + i * 170, btnSavePicture.Top)
            ' Only the species curves start unchecked.
            chkSelector(i).Checked = (i <> 1)
            Me.Controls.Add(chkSelector(i))
            AddHandler chkSelector(i).Click, AddressOf chkSelector_Click
        Next
        Label1.Visible = True
        Label2.Visible = True
        For i As Byte = 1 To 10
            chkCasta(i) = New CheckBox()
            chkCasta(i).Text = CStr(i)
            ' The same colour is used as the caste's pen in RegistroCoopCastas.
            chkCasta(i).BackColor = GenoType.ColorCasta(i)
            chkCasta(i).Size = New Size(45, 17)
            chkCasta(i).Location = New Point(10 + (i - 1) * 50, Label2.Bottom + 4)
            chkCasta(i).Checked = True
            Me.Controls.Add(chkCasta(i))
            AddHandler chkCasta(i).Click, AddressOf chkCasta_Click
        Next
        Dim n As Long
        For i As Byte = 0 To 20
            ' The same species that RegistroExitoEspecies draws for box i gives its colour.
            n = i
            If Mundo_2.chkMutacionLimitada.Checked = False Then n = Variables_Globales.Recuento(Variables_Globales.Generacion, i, 0)
            chkEspecie(i) = New CheckBox()
            chkEspecie(i).Text = CStr(i)
            chkEspecie(i).BackColor = Variables_Globales.Gene(n).ColorinFondo
            chkEspecie(i).ForeColor = Variables_Globales.Gene(n).ColorinFuente
            chkEspecie(i).Size = New Size(45, 17)
            chkEspecie(i).Location = New Point(10 + i * 50, Label1.Bottom + 4)
            Me.Controls.Add(chkEspecie(i))
            AddHandler chkEspecie(i).Click, AddressOf chkEspecie_Click
        Next
        ' DibujarEjes puts Y (500 = 100 %) at pixel 0.97 * (Height - 15 - Y) and generation X at
        ' pixel X + 20.
        Dim Cero As Single = 0.97! * (PictureBox1.Height - 15)
        For i As Byte = 0 To 21
            lblRotulo(i) = New Label()
            lblRotulo(i).Size = New Size(36, 12)
            lblRotulo(i).Font = New Font("Microsoft Sans Serif", 7, FontStyle.Regular)
            If i <= 10 Then
                lblRotulo(i).Text = i * 10 & " %"
                ' Each 10 % is 50 data units, or 0.97 × 50 = 48.5 pixels. With Cero = 485, the 100
                ' % caption lands at row 0, then it is raised 6 pixels so its 12-pixel label
                ' straddles the line.
                lblRotulo(i).Location = New Point(PictureBox1.Left - 38, PictureBox1.Top + CInt(Cero - i * 48.5) - 6)
            Else
                ' Label i from 11 to 21 shows generation (i − 11) × 100, at pixel column 20 plus
                ' that generation, moved 10 pixels left.
                lblRotulo(i).Text = CStr((i - 11) * 100)
                lblRotulo(i).Location = New Point(PictureBox1.Left + 20 + (i - 11) * 100 - 10, PictureBox1.Bottom + 2)
            End If
            Me.Controls.Add(lblRotulo(i))
        Next
    End Sub

    Private Sub PonerBarrasEspecies()
        Dim i As Byte = 0
        Do
            lblBarra(i) = New Label()
            ' Parenting to the picture box places each bar over the chart, with coordinates
            ' relative to it.
            lblBarra(i).Parent = PictureBox1
            lblBarra(i).Font = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
            lblBarra(i).AutoSize = False
            ' A 22-pixel pitch and the 20-pixel height set in PintarBarrasEspecies leave a 2-pixel
            ' gap between bars.
            lblBarra(i).Location = New Point(21, 27 + i * 22)
            lblBarra(i).TextAlign = ContentAlignment.MiddleLeft
            lblBarra(i).Tag = i
            AddHandler lblBarra(i).MouseEnter, AddressOf lblBarra_MouseEnter
            i += 1
        Loop Until i > 19

        ' With AutoSize off, the bars get their width, text and colours only from this call.
        PintarBarrasEspecies()
    End Sub

    Private Sub DibujarEjes()
        Dim g As Graphics = Graphics.FromImage(bitmap1)
        Dim Pen1 As New Pen(Color.Blue, 3)
        Dim Pen0 As New Pen(Color.Gray, 1)
        ' Both calls prepend, so a point is first shifted by (20, 15 − Height) and then flipped
        ' and scaled. Y 0 lands on row 0.97 × (Height − 15) and Y 500 on row 0.97 × (Height −
        ' 515). Every drawing routine repeats this pair of calls, so all curves share these
        ' coordinates.
        g.ScaleTransform(1, -0.97)
        g.TranslateTransform(20, 0 - Me.PictureBox1.Height + 15)
        g.DrawLine(PenEjes, -15, 0, 1000, 0)
        g.DrawLine(PenEjes, 0, -15, 0, 500)
        ' Líneas de referencia %
        Dim ref As Short = 100
        Do
            ' ref × 5 turns a percentage into data units, so 100 becomes 500 and 10 becomes 50,
            ' which gives 11 lines.
            g.DrawLine(Pen0, 0, ref * 5, 1000, ref * 5)
            ref -= 10
        Loop Until ref < 0
        ' Líneas de referencia ticks del tiempo
        ref = 0
        Do
            ' Vertical grid lines are drawn at generations 0, 100, and so on up to 1000.
            g.DrawLine(Pen0, ref, 0, ref, 500)
            ref += 100
        Loop Until ref > 1000
        g.Dispose() : Pen1.Dispose() : Pen0.Dispose()
    End Sub

    Private Sub RegistroCoopCastas()
        Dim casta As Byte
        Dim YIniGen As Single, YFinGen As Single
        Dim g As Graphics = Graphics.FromImage(bitmap1)
        g.ScaleTransform(1, -0.97)
        g.TranslateTransform(20, 0 - Me.PictureBox1.Height + 15)
        Dim Pen2 As New Pen(Color.Black, 2)
        ' Each pass draws one segment from generation i − 1 to i. With Generacion = 0 nothing is
        ' drawn.
        For i As Short = 1 To Variables_Globales.Generacion
            For casta = 1 To 10
                If chkCasta(casta).Checked = True Then
                    Pen2.Color = GenoType.ColorCasta(casta)
                    Pen2.Width = 2
                    ' Column 1 divided by column 0 is scaled to 500. For example, 30 / 120 gives
                    ' 125, which is 25 %. A caste with a zero denominator is plotted at 0 rather
                    ' than dividing.
                    If Variables_Globales.Cuota(i - 1, casta, 0) <> 0 Then
                        YIniGen = Math.Round(Variables_Globales.Cuota(i - 1, casta, 1) / Variables_Globales.Cuota(i - 1, casta, 0) * 500, 2)
                    Else
                        YIniGen = 0
                    End If
                    If Variables_Globales.Cuota(i, casta, 0) <> 0 Then
                        YFinGen = Math.Round(Variables_Globales.Cuota(i, casta, 1) / Variables_Globales.Cuota(i, casta, 0) * 500, 2)
                    Else
                        YFinGen = 0
                    End If
                    g.DrawLine(Pen2, i - 1, YIniGen, i, YFinGen)
                End If
            Next casta
        Next i
        ' The X axis is redrawn on top because curves lying at 0 cover it.
        g.DrawLine(PenEjes, -15, 0, 1000, 0)
        g.Dispose() : Pen2.Dispose()
    End Sub

    Private Sub RegistroExitoEspecies()
        Dim n As Long
        Dim g As Graphics = Graphics.FromImage(bitmap1)
        g.ScaleTransform(1, -0.97)
        g.TranslateTransform(20, 0 - Me.PictureBox1.Height + 15)
        Dim Pen2 As New Pen(Color.Black, 2)
        Dim MutaciónLimitada As Boolean = Mundo_2.chkMutacionLimitada.Checked
        ' Freshly zeroed on each call, and indexed by species number, so n must not exceed
        ' GenePoolBuffer.
        Dim RegSigno(GenoType.GenePoolBuffer, Variables_Globales.Generacion) As Integer
        Dim Y1Gen, Y2Gen As Single
        Dim IndividuoN As Long
        For i As Integer = 0 To 20
            If chkEspecie(i).Checked = True Then
                If MutaciónLimitada = True Then
                    n = i
                Else
                    n = Variables_Globales.Recuento(Variables_Globales.Generacion, i, 0)
                End If
                Pen2.Color = Color.FromArgb(Variables_Globales.Gene(n).ColorinFondo.R, Variables_Globales.Gene(n).ColorinFondo.G, Variables_Globales.Gene(n).ColorinFondo.B)
                ' The loop walks back from the current generation and stores the species' count
                ' from column 1 of the first of entries 1 to 30 whose column 0 matches n.
                For j As Integer = Variables_Globales.Generacion To 1 Step -1
                    For IndividuoN = 1 To 30
                        If Variables_Globales.Recuento(j, IndividuoN, 0) = n Then
                            RegSigno(n, j) = Variables_Globales.Recuento(j, IndividuoN, 1)
                            Exit For
                        End If
                    Next IndividuoN
                    If (MutaciónLimitada = False) AndAlso (RegSigno(n, j) = 0) Then Exit For   ' Por aproximarse a Nueva especie
                Next j
                For j As Integer = Variables_Globales.Generacion To 1 Step -1
                    ' Y is the count over XnYn scaled to 500. For example, 45 of 300 gives 75,
                    ' which is 15 %. At j = 1 the start point reads RegSigno(n, 0), which the
                    ' search never fills, so every curve starts from 0.
                    Y1Gen = Math.Round(RegSigno(n, j - 1) / Variables_Globales.XnYn * 500, 2)
                    Y2Gen = Math.Round(RegSigno(n, j) / Variables_Globales.XnYn * 500, 2)
                    g.DrawLine(Pen2, j - 1, Y1Gen, j, Y2Gen)
                Next j
            End If
        Next i
        g.DrawLine(PenEjes, -15, 0, 1000, 0)
        g.Dispose() : Pen2.Dispose()
        PictureBox1.Image = bitmap1
    End Sub

    Private Sub PintarBarrasEspecies()
        Dim porcentaje As Single, NumeroEspecie As Long
        For i As Byte = 0 To 19
            ' Bar i shows entry i + 1 as a percentage of XnYn, rounded to two decimals.
            porcentaje = Math.Round(Variables_Globales.Recuento(Variables_Globales.Generacion, i + 1, 1) / Variables_Globales.XnYn * 100, 2)
            lblBarra(i).Height = 20
            ' At 10 pixels per percent, 100 % is 1000 pixels wide. For example, 12.34 % gives
            ' Int(123.9) = 123 pixels.
            lblBarra(i).Width = Int(porcentaje * 10 + 0.5)
            NumeroEspecie = Variables_Globales.Recuento(Variables_Globales.Generacion, i + 1, 0)
            lblBarra(i).Text = NumeroEspecie & " -> " & porcentaje & " %"
            lblBarra(i).BackColor = Color.FromArgb(Variables_Globales.Gene(NumeroEspecie).ColorinFondo.R, Variables_Globales.Gene(NumeroEspecie).ColorinFondo.G, Variables_Globales.Gene(NumeroEspecie).ColorinFondo.B)
            lblBarra(i).ForeColor = Color.FromArgb(Variables_Globales.Gene(NumeroEspecie).ColorinFuente.R, Variables_Globales.Gene(NumeroEspecie).ColorinFuente.G, Variables_Globales.Gene(NumeroEspecie).ColorinFuente.B)
        Next
    End Sub

    Private Sub PictureBox1_MouseDown(sender As Object, e As System.EventArgs) Handles PictureBox1.MouseDown
        ' The marker goes on a clone, so bitmap1 stays free of it and the next redraw or click
        ' starts without it.
        Dim bitmap2 As Bitmap = DirectCast(bitmap1.Clone(), Bitmap)
        Dim g As Graphics = Graphics.FromImage(bitmap2)
        g.ScaleTransform(1, -0.97)
        g.TranslateTransform(20, 0 - Me.PictureBox1.Height + 15)
        Cursor.Position = New Point(Cursor.Position.X, Cursor.Position.Y)
        Dim X0 As Short = MyBase.Location.X + 70
        Dim Pen0 As New Pen(Color.Gray, 1)
        ' The line's data X is the screen cursor X minus the form's left edge and 70, and the
        ' transform then adds 20.
        g.DrawLine(Pen0, Cursor.Position.X - X0, 0, Cursor.Position.X - X0, 500)
        g.Dispose() : Pen0.Dispose()
        ' The copy of an earlier click is shown no longer.
        If PictureBox1.Image IsNot bitmap1 Then PictureBox1.Image.Dispose()
        PictureBox1.Image = bitmap2
    End Sub

    Private Sub chkCasta_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim g As Graphics = Graphics.FromImage(bitmap1)
        g.Clear(ColorFondo)
        g.Dispose()
        ' Clearing is needed because a caste just unchecked must vanish. The bars are left as they
        ' are.
        RedibujarTodo("Bitmap")
    End Sub
    Private Sub chkEspecie_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim g As Graphics = Graphics.FromImage(bitmap1)
        g.Clear(ColorFondo)
        g.Dispose()
        RedibujarTodo("Bitmap")
    End Sub

    Private Sub lblBarra_MouseEnter(sender As Object, e As EventArgs)
        ' Tag was set to the bar index in PonerBarrasEspecies.
        Dim i As Integer = CInt(sender.Tag)
        Dim porcentaje As Single = Math.Round(Variables_Globales.Recuento(Variables_Globales.Generacion, i + 1, 1) / Variables_Globales.XnYn * 100, 2)
        Dim NumeroEspecie As Long = Variables_Globales.Recuento(Variables_Globales.Generacion, i + 1, 0)
        ' The tooltip repeats the bar's text because a bar only a few percent wide, such as 2 % at
        ' 20 pixels, cuts that text off.
        ToolTip1.SetToolTip(lblBarra(i), NumeroEspecie & " -> " & porcentaje & " %")
    End Sub

    Private Sub chkSelector_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim g As Graphics = Graphics.FromImage(bitmap1)
        ' Selectors 0 and 1 need the chart cleared and redrawn so that a removed curve disappears.
        ' Selector 2 only shows or hides the bar labels.
        Select Case sender.Tag
            Case 0
                g.Clear(ColorFondo)
                RedibujarTodo("Bitmap")
            Case 1
                g.Clear(ColorFondo)
                RedibujarTodo("Bitmap")
            Case 2
                For i As Byte = 0 To 19
                    lblBarra(i).Visible = chkSelector(2).Checked
                Next
        End Select
        g.Dispose()
    End Sub

    Private Sub btnSavePicture_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSavePicture.Click
        Dim dialog As New SaveFileDialog()
        dialog.Filter = "Screenshot|*.jpg"
        dialog.Title = "Save a chart"
        dialog.ShowDialog()
        ' A cancelled dialog leaves FileName empty, and nothing is saved.
        If dialog.FileName = "" Then Exit Sub
        ' This saves whatever image is shown, including a click's marker line. The bars are child
        ' labels, so they never appear in the file.
        Dim bitMapSave As Bitmap = PictureBox1.Image
        bitMapSave.Save(dialog.FileName, Imaging.ImageFormat.Jpeg)
    End Sub

End Class
