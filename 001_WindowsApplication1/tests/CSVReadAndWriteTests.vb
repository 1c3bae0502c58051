''' <summary>
''' The file rules that save and restore the cell's state between runs.
''' </summary>
Public Class CSVReadAndWriteTests

    ''' <summary>
    ''' paraxrF is not a field of the cell, so the header check shows that it is dropped.
    ''' </summary>
    Private ReadOnly names() As String = {"Vm", "Nai", "paraxrF", "Yooo", "dpsi"}

    Public Sub New()
        InFreshFolder()
    End Sub

    <Fact>
    Public Sub WhatWriteCSVWritesReadCSVGivesBackFromTheLastRow()
        ' Values with no short decimal form check that the round-trip "R" text keeps every digit.
        Dim saved As New HuVECII With {.Vm = -12.345678901234567, .Nai = 9.1, .Yooo = 0.1 / 3, .dpsi = -150.5}
        CSVReadAndWrite.CreateNewCSV("state.csv", saved, names)
        ' This middle row comes from a fresh cell, and ReadCSV must skip it and take only the last
        ' row. The 1 converts to True, so each row is appended.
        CSVReadAndWrite.WriteCSV("state.csv", 1.0, New HuVECII, 1, names)
        CSVReadAndWrite.WriteCSV("state.csv", 2.0, saved, 1, names)
        Dim lines = IO.File.ReadAllLines("state.csv")
        Assert.Equal(3, lines.Length)
        Assert.Equal("time,Vm,Nai,Yooo,dpsi", lines(0))

        Dim restored As New HuVECII
        CSVReadAndWrite.ReadCSV("state.csv", restored, names)
        Assert.Equal(saved.Vm, restored.Vm)
        Assert.Equal(saved.Nai, restored.Nai)
        Assert.Equal(saved.Yooo, restored.Yooo)
        Assert.Equal(saved.dpsi, restored.dpsi)
        ' Ki is not among the names, so it stays at its rest value.
        Assert.Equal(New HuVECII().Ki, restored.Ki)
    End Sub

    <Fact>
    Public Sub AMissingFileLeavesTheCellAtRest()
        Dim cell As New HuVECII
        CSVReadAndWrite.ReadCSV("none.csv", cell, names)
        Assert.Equal(New HuVECII().Vm, cell.Vm)
        Assert.Equal(New HuVECII().Nai, cell.Nai)
    End Sub
End Class
