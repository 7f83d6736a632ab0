''' <summary>
''' Ein Nachkomme der Evolution: Güte Q, Schrittweiten std, Gewichte w und Parameterwerte y.
''' A Structure, so that the elements of New INDIV(n) {} exist before DoEvolution fills them.
''' </summary>
Public Structure INDIV
    Public Q As Double
    Public std As Double()
    Public w As Double()
    Public y As Double()
End Structure
