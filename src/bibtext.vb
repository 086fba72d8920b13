''' <summary>
''' One verse of a set: book number and name, chapter, first and last verse, and its text.
''' </summary>
Public Structure bibtext
    Public nBook As Short
    Public Book As String
    Public nGl As Short
    Public ntxt_n As Short
    Public ntxt_k As Short
    Public txt As String
End Structure
