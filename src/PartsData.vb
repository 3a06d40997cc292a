' The parts data that Description reads, loaded from Parts.txt: one part a line, as
' family name, part number and description, separated by tabs.
Public Module PartsData

    Public Structure PartInfo
        Public Description As String
    End Structure

    Public Itemname(), ProdName() As String
    Public ProdCode() As Integer
    Public IDTable() As PartInfo

    Public Sub LoadParts(ByVal FileName As String)
        Dim Lines() As String = IO.File.ReadAllLines(FileName)
        Dim Families As New List(Of String)
        ReDim Itemname(UBound(Lines)), ProdCode(UBound(Lines)), IDTable(UBound(Lines))
        For ItemCnt = 0 To UBound(Lines)
            Dim Fields() As String = Lines(ItemCnt).Split(vbTab)
            If Not Families.Contains(Fields(0)) Then Families.Add(Fields(0))
            ' Family codes start at 1, so ProdName(ProdCode(n) - 1) is the family's name.
            ProdCode(ItemCnt) = Families.IndexOf(Fields(0)) + 1
            Itemname(ItemCnt) = Fields(1)
            IDTable(ItemCnt).Description = Fields(2)
        Next
        ProdName = Families.ToArray()
    End Sub
End Module
