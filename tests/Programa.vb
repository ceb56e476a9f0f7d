' The program's globals live in modules, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Opens the program's main window as its start does, once for all the tests.
''' </summary>
Module Programa
    Private Abierto As Boolean

    Public Function Principal() As Form1
        Dim F As Form1 = Global.WindowsApplication3.My.MyProject.Forms.Form1
        If Not Abierto Then
            F.Show()
            Application.DoEvents()
            Abierto = True
        End If
        Return F
    End Function
End Module
