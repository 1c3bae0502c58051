''' <summary>
''' The one cell that Form1 and Calculate drive, under the name they use.
''' </summary>
Module Cell
    Public Model As New HuVECII
End Module
