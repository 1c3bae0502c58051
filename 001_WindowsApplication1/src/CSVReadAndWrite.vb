''' <summary>
''' Saves and restores the cell's state in a CSV file: a header row of the time column and the
''' state names, then one row a save. Names that are not fields of the cell are passed over.
''' </summary>
Module CSVReadAndWrite

    Private Function StateFields(ByVal names() As String) As List(Of Reflection.FieldInfo)
        Dim fields As New List(Of Reflection.FieldInfo)
        For Each name In names
            Dim field = GetType(HuVECII).GetField(name)
            If field IsNot Nothing Then fields.Add(field)
        Next
        Return fields
    End Function

    Private Function Text(ByVal value As Double) As String
        Return value.ToString("R", Globalization.CultureInfo.InvariantCulture)
    End Function

    Public Sub CreateNewCSV(ByVal fileName As String, ByVal cell As HuVECII, ByVal names() As String)
        Dim header As String = "time"
        For Each field In StateFields(names)
            header &= "," & field.Name
        Next
        IO.File.WriteAllText(fileName, header & Environment.NewLine)
    End Sub

    Public Sub WriteCSV(ByVal fileName As String, ByVal time As Double, ByVal cell As HuVECII, ByVal append As Boolean, ByVal names() As String)
        Dim row As String = Text(time)
        For Each field In StateFields(names)
            row &= "," & Text(field.GetValue(cell))
        Next
        Using writer As New IO.StreamWriter(fileName, append)
            writer.WriteLine(row)
        End Using
    End Sub

    ''' <summary>
    ''' Sets each named field of the cell from the last row. Without the file the cell stays as it is.
    ''' </summary>
    Public Sub ReadCSV(ByVal fileName As String, ByVal cell As HuVECII, ByVal names() As String)
        If Not IO.File.Exists(fileName) Then Exit Sub
        Dim lines() As String = IO.File.ReadAllLines(fileName)
        Dim header() As String = lines(0).Split(","c)
        Dim values() As String = lines(lines.Length - 1).Split(","c)
        For Each field In StateFields(names)
            Dim column As Integer = Array.IndexOf(header, field.Name)
            If column > 0 Then field.SetValue(cell, Double.Parse(values(column), Globalization.CultureInfo.InvariantCulture))
        Next
    End Sub

End Module
