''' <summary>
''' Each experiment form run the way a user runs it: Start with the form's own inputs.
''' </summary>
Public Class ExperimentFormTests

    <Fact>
    Public Sub APClampReplaysTheFreeActionPotentialAsTheClampCommand()
        Using form = Shown(Of Form_APClamp)()
            form.ButtonStart.PerformClick()
            ' Field reads the form's private fields by reflection, so renaming originalDataV, HV
            ' or lastNum breaks this test.
            Dim command = CType(Field(form, "originalDataV"), Double())
            Dim cell = CType(Field(form, "HV"), HuVECII)
            Assert.InRange(command.Max(), 20, 60)
            ' The command sample at index lastNum must match the cell's final Vm to one decimal
            ' place.
            Assert.Equal(command(CLng(Field(form, "lastNum"))), cell.Vm, 1)
            Assert.NotEqual(0, Pixels(form, "graphIm2", Color.Chocolate))
            ' Start must be visible again once the run ends.
            Assert.True(form.ButtonStart.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub EADDADRunsTheSweepWithItsOptions()
        Using form = Shown(Of Form_EADDAD)()
            form.txtDuration.Text = "200"
            form.ButtonStart.PerformClick()
            ' "freeze Energy metabolism" is checked, so ATP stays at rest.
            Assert.Equal("6.677", form.txtATPi.Text)
            Assert.InRange(CDbl(form.txtINaLavl.Text), 0.01, 0.99)
            Assert.NotEqual(0, Pixels(form, "graphVm1", Color.Black))
        End Using
    End Sub

    <Fact>
    Public Sub ICaLkineticsDrawsTheGatingCurves()
        Using form = Shown(Of Form_ICaLkinetics)()
            form.ButtonStart.PerformClick()
            Assert.NotEqual(0, Pixels(form, "graphVmRate2", Color.Gray))
            Assert.NotEqual(0, Pixels(form, "graphLCCCaRate6", Color.Red))
        End Using
    End Sub

    <Fact>
    Public Sub ScaleI1I2ShowsIsLSMAndAPD()
        Using form = Shown(Of Form_scaleI1I2)()
            form.txtIKr.Text = "2"
            form.ButtonStart.PerformClick()
            Assert.InRange(CDbl(form.txtIs_LSM.Text), 0.01, 0.99)
            ' This is the same 150 to 500 range that FormGeneralTests uses for APD.
            Assert.InRange(CDbl(form.txtCai.Text), 150, 500)
            ' Each Start begins again from rest, so the same boxes give the same beat.
            Dim firstAPD = form.txtCai.Text
            form.ButtonStart.PerformClick()
            Assert.Equal(firstAPD, form.txtCai.Text)
        End Using
    End Sub

    <Fact>
    Public Sub HinchdynamicsDrawsTheStateScheme()
        Using form = Shown(Of Hinchdynamics)()
            form.ButtonStart.PerformClick()
            ' The bars of the scheme are coloured from red to blue by each state's probability.
            Assert.NotEqual(0, Pixels(form, "graphScheme", Function(pixel) pixel.G = 0 AndAlso pixel.R + pixel.B = 255 AndAlso pixel.R > 0))
            Assert.NotEqual(0, Pixels(form, "graphVmS", Color.Black))
        End Using
    End Sub

    <Fact>
    Public Sub RyRtransientResumesTheSavedStateAndPlotsTheRelease()
        InFreshFolder()
        Dim names() As String = {"Nai"}
        Dim saved As New HuVECII With {.Nai = 9.5}
        ' Writes the header time,Nai and a row of 0 and 9.5 into the fresh folder, for the form to
        ' read as its saved state on Start.
        CSVReadAndWrite.CreateNewCSV("CsvHuVEC.csv", saved, names)
        CSVReadAndWrite.WriteCSV("CsvHuVEC.csv", 0, saved, 1, names)
        Using form = Shown(Of Form_RyRtransient)()
            form.ButtonStart.PerformClick()
            Dim cell = CType(Field(form, "HV"), HuVECII)
            ' Nai still near 9.5 after the run shows that the form read the file rather than
            ' starting from the rest value of 6.538.
            Assert.InRange(cell.Nai, 9.4, 9.6)
            Assert.InRange(cell.Vm, -20, 60)
            Assert.NotEqual(0, Pixels(form, "graphpO3", Color.Red))
            Assert.NotEqual(0, Pixels(form, "graphCand2", Color.Red))
        End Using
    End Sub

    <Fact>
    Public Sub VmClampIVStepsTheTestVoltageFromTheSettledState()
        InFreshFolder()
        Using form = Shown(Of Form_VmClampIV)()
            form.cbFreezeSlowV.Checked = True
            form.txtTfreeze.Text = "5"
            form.ButtonStart.PerformClick()
            Dim cell = CType(Field(form, "HV"), HuVECII)
            ' Both freeze fields read 0 after a run with the slow variables frozen.
            Assert.Equal(0, cell.fixzero_slowVariable)
            Assert.Equal(0, cell.fixzero_INaLslowgate)
            ' From -50 mV by 10 mV while below 30 mV: -40 to 20.
            Assert.Equal(7, form.numSweep)
            ' One header line and one row.
            Assert.Equal(2, IO.File.ReadAllLines("CsvHuVECVC.csv").Length)
            Assert.NotEqual(0, Pixels(form, "graphTimeChange6", Color.Red))
            Assert.True(form.ButtonStart.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub EraseBeforeStartAndABoxThatIsNotANumberLeaveTheFormReady()
        InFreshFolder()
        ' Each form is paired with the name of one box that its Start reads as a number.
        Dim boxes As New Collections.Generic.Dictionary(Of Form, String) From {
            {Shown(Of Form_General)(), "txtStimulus"}, {Shown(Of Form_EADDAD)(), "txtStimulus"},
            {Shown(Of Form_RyRtransient)(), "txtStimulus"}, {Shown(Of Hinchdynamics)(), "txtStimulus"},
            {Shown(Of Form_APClamp)(), "txtVtest"}, {Shown(Of Form_scaleI1I2)(), "txtStimulus"},
            {Shown(Of Form_VmClampIV)(), "txtStimulus"}}
        For Each form In boxes.Keys
            ' Using disposes each form after its checks, even when an assert fails.
            Using form
                ' Find with True also searches nested containers such as group boxes.
                Dim button = CType(form.Controls.Find("ButtonStart", True)(0), Button)
                CType(form.Controls.Find("cbErase", True)(0), Button).PerformClick()
                form.Controls.Find(boxes(form), True)(0).Text = "x"
                ' VB conversion of "x" to a number throws InvalidCastException, and the button
                ' must still come back visible after it.
                Assert.Throws(Of InvalidCastException)(Sub() button.PerformClick())
                Assert.True(button.Visible, form.Name)
            End Using
        Next
    End Sub
End Class
