''' <summary>
''' The rules of the cell that the experiment forms rest on.
''' </summary>
Public Class HuVECIITests

    ''' <summary>
    ''' The same literal that DefaultValues gives Vm.
    ''' </summary>
    Private Const restVm As Double = -91.4842592257338

    <Fact>
    Public Sub ModelCellIntegratesWithTheStepItIsGiven()
        Dim cell As New HuVECII With {.clampMode = "Iclamp"}
        cell.ModelCell(0, 0.004)
        ' One forward step gives the rest Vm plus dVmdt times 0.004, checked to 12 decimals.
        Assert.Equal(restVm + cell.dVmdt * 0.004, cell.Vm, 12)

        ' In voltage clamp each step closes a fifth of the gap to the holding potential.
        Dim clamped As New HuVECII With {.clampMode = "Vclamp", .Vhold = restVm + 10}
        clamped.ModelCell(0, 0.004)
        ' With the hold 10 mV above rest, a fifth of the gap is 2 mV after one 0.004 step, checked
        ' to 6 decimals.
        Assert.Equal(restVm + 2, clamped.Vm, 6)
    End Sub

    <Fact>
    Public Sub DefaultValuesPutTheCellAtRest()
        ' These values are set away from rest, so DefaultValues must overwrite each one.
        Dim cell As New HuVECII With {.clampMode = "Iclamp", .Samplitude = 0, .Vm = 0, .Nai = 20, .ATPt_cyt = 1}
        cell.DefaultValues()
        Assert.Equal(restVm, cell.Vm)
        Assert.Equal(6.53829003735429, cell.Nai)
        Assert.Equal(6.67701543987464, cell.ATPt_cyt)
        ' 10000 steps of 0.01 cover 100 time units, and Vm must stay within 1 mV of rest.
        For stepNumber = 0 To 9999
            cell.ModelCell(stepNumber * 0.01, 0.01)
        Next
        Assert.InRange(cell.Vm, restVm - 1, restVm + 1)
    End Sub

    <Fact>
    Public Sub FreezeFlagsHoldWhatTheyName()
        ' With the slow variables, the slow INaL gate and Ca all frozen and Samplitude at -12, Vm
        ' must move while Nai, Ki, ATP and the LSM states keep their rest values.
        Dim frozen As New HuVECII With {.clampMode = "Iclamp", .Samplitude = -12, .fixzero_slowVariable = 0, .fixzero_INaLslowgate = 0, .fixCaconc = True}
        ' With intactMit False, Nai moves, but ATPt_cyt and dpsi stay at rest.
        Dim metabolismOnly As New HuVECII With {.clampMode = "Iclamp", .Samplitude = -12, .intactMit = False}
        Dim rest As New HuVECII
        For stepNumber = 0 To 9999
            frozen.ModelCell(stepNumber * 0.01, 0.01)
            metabolismOnly.ModelCell(stepNumber * 0.01, 0.01)
        Next
        Assert.NotEqual(rest.Vm, frozen.Vm)
        Assert.Equal(rest.Nai, frozen.Nai)
        Assert.Equal(rest.Ki, frozen.Ki)
        Assert.Equal(rest.ATPt_cyt, frozen.ATPt_cyt)
        Assert.Equal(rest.I2_LSM, frozen.I2_LSM)
        Assert.Equal(rest.Is_LSM, frozen.Is_LSM)
        ' With fixCaconc set, Cafree_blk holds this fixed value.
        Assert.Equal(0.00004065, frozen.Cafree_blk)

        Assert.NotEqual(rest.Nai, metabolismOnly.Nai)
        Assert.Equal(rest.ATPt_cyt, metabolismOnly.ATPt_cyt)
        Assert.Equal(rest.dpsi, metabolismOnly.dpsi)
    End Sub

    <Fact>
    Public Sub ScalesMultiplyIKrAndIK1()
        Dim cell As New HuVECII
        cell.MembraneCurrent(-20)
        Dim unscaledIKr = cell.IKr
        cell.scaleIKr = 2
        cell.scale_IK1 = 0
        cell.MembraneCurrent(-20)
        Assert.NotEqual(0, unscaledIKr)
        ' Doubling scaleIKr doubles IKr, checked to 15 decimals, and a scale_IK1 of 0 gives an IK1
        ' of exactly 0.
        Assert.Equal(2 * unscaledIKr, cell.IKr, 15)
        Assert.Equal(0, cell.IK1)
    End Sub
End Class
