''' <summary>
''' One line of a raw item file, as Form2 reads it: the SKU, the name and the description.
''' </summary>
Public Class RawItem
    Public SKU As String
    Public Name As String
    Public Description As String
End Class
