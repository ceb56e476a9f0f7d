''' <summary>
''' Plain record of public fields for one species: paired Propia/Ajena tables of 14 entries each
''' (indices 0 to 13), two-entry arrays, background and font colours, and a name.
''' </summary>
Public Class Especie
    Public Individuos As Single                        ' Como coeficiente, llega a disminuir con la muerte
    Public PropiaFx(13), AjenaFx(13) As Integer
    Public PropiaMax(13), AjenaMax(13), PropiaGrado(13), AjenaGrado(13) As Byte
    Public TipoBusqueda(1) As Byte
    Public Profundidad As Byte
    Public Direccion, EvaluaRivalDeEvaluado As Short
    Public Trigger(1), Racismo, Trembling(1) As Single
    Public ColorinFondo, ColorinFuente As Color
    Public Nombre As String
    Public Male As Boolean
End Class
