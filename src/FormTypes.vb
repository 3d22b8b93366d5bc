''' <summary>
''' Declares three assembly-only value records: the first groups a commodity string with Double
''' figures, and the other two each pair a string with a Single.
''' </summary>
Friend Structure comm
    Dim commodity As String
    Dim sdat As String
    Dim open, rece, tota, sale, shor, clos, InTr As Double
    Dim FromC As String
    Dim OutTr As Double
    Dim ToC As String
End Structure
Friend Structure dupItem
    Dim cnam As String
    Dim qty As Single
End Structure
Friend Structure NondupItem
    Dim cnam As String
    Dim qty As Single
End Structure
