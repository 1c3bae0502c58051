''' <summary>
''' The rules of the cell that Form1 runs.
''' </summary>
Public Class ModelTests

    <Fact>
    Public Sub ICaLGatingNearZeroMillivoltsTakesTheGuardedVm()
        Dim openingRate = Function(vm As Double)
                              Dim cell As New HuVECII With {.Vm = vm}
                              Dim dycodt, dyoodt, dyocdt As Double
                              cell.ICaL4stateGating(vm, 0.0001, 0.5, 0.1, 0.1, dycodt, dyoodt, dyocdt)
                              Return dyoodt
                          End Function
        ' The guard moves Vm within 0.00001 mV of 0 to 0.000011 mV, and the rates follow it.
        Assert.InRange(openingRate(0) / openingRate(0.000011), 0.999, 1.001)
        Assert.InRange(openingRate(0.000005) / openingRate(0.000011), 0.999, 1.001)
    End Sub
End Class
