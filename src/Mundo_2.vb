' Partial designer-generated form holding shared state: two thread references each paired with a
' running flag that starts False, a selected index, first and last cell coordinates, a filter
' flag, and separate general and mouse timing values.
Imports Microsoft.VisualBasic.FileIO
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Mundo_2
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Dim thread1 As System.Threading.Thread
    Dim HiloMarcha1 As Boolean = False
    Dim thread2 As System.Threading.Thread
    Dim HiloMarcha2 As Boolean = False
    Dim GeneSeleccionada As Int16
    ''' <summary>
    ''' Int16 limits each coordinate to -32768 through 32767.
    ''' </summary>
    Dim PrimeraCeldaX As Int16
    Dim PrimeraCeldaY As Int16
    Dim UltimaCeldaX As Int16
    Dim UltimaCeldaY As Int16
    Dim Filtro As Boolean = False

    Private start_time As DateTime
    Private start_time_mouse As DateTime
    Private stop_time As DateTime
    Private stop_time_mouse As DateTime
    Private elapsed_time As TimeSpan
    Private elapsed_time_mouse As TimeSpan

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose call, and only if the designer
            ' created the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Running this in Finally means the base form is still disposed if releasing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
