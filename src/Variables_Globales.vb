''' <summary>
''' Holds program-wide shared state: fixed constants, grid dimensions, tuning values with defaults,
''' and multi-dimensional tables that any module can read or write. Xn and Yn act as column and row
''' counts, which the speed tests loop over from 0 to Xn - 1 and Yn - 1.
''' </summary>
Module Variables_Globales
    Public Const MaxFx As Integer = 231
    Public Const ColeccionJuegos As Byte = 10
    Public Const VariedadFx As Byte = 5
    Public Const MaxCastas As Byte = 11
    Public Const TopEspecies As Byte = 30
    Public InfoCompleta As Byte
    Public Xn As Short
    Public Yn As Short
    Public XnYn As Short
    Public TamanioVecindario As Byte
    Public Gene() As Especie
    Public Generacion As Short
    Public RacismoRGB As Byte
    Public ColoresConsiderados As Byte
    Public MinimoParaVivir As Single = 4
    Public CadaXjugadas As Byte = 3
    Public MinimoParaReproducir As Single = 15
    Public ComponentesSemejanza As Byte = 3
    Public Vecindario(25, 4, 4, 2) As Int16
    Public VecInter(1) As Integer
    Public VecImita(1) As Integer
    Public AzarStep(1) As Int16

    Public Historial(25, 24, 6) As Int16
    Public HistorialVectores(25, 24) As TresVectores
    ''' <summary>
    ''' Bound 10000 gives indices 0 to 10000; Speed_Test_4 fills and reads slots 1 to 10000, leaving
    ''' slot 0 unused there.
    ''' </summary>
    Public EquilibrioFC(10000) As EstructuraFC

    Public HistorialEvaluacion(25, 24) As Int16

    Public Cuota(1000, 11, 2) As Single
    Public Recuento(1000, 30, 1) As Int64
    Public NombreGen(97) As String

    Structure EstructuraFC
        Dim F As Int32
        Dim C As Int32
    End Structure

    Structure TresVectores
        Dim Original As Int32
        Dim TrasRacismo As Int32
        Dim TrasTembleque As Int32
    End Structure

    Structure DosDecimales
        Dim Original As Single
        Dim TrasRacismo As Single
    End Structure

End Module
