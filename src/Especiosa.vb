''' <summary>
''' Holds two counts and an integer array, which stays Nothing until dimensioned.
''' </summary>
Public Structure Especiosa
    Public Individuos As Single
    Public Animales As Int32
    Public Cosas() As Int32
End Structure
