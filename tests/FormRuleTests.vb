' The form's own branches that the jobs rest on.
Public Class FormRuleTests
    Inherits FormTest

    <Fact>
    Public Sub EscapeWithTheValueAtTheSixthPlaceAndNoValueTyped()
        Form.txtBoxPrint.Text = ""
        ' The # sits at the sixth character; with txtEsc empty it is dropped, not filled.
        Form.cmbEsc.SelectedItem = "ESC|!#uC"
        Click(Form.btnInsertEsc)
        Assert.Equal(ChrW(27) & "|!uC", Form.txtBoxPrint.Text)
    End Sub

    <Fact>
    Public Sub RotationPickedWhileDisabledIsNotSent()
        ' Picked before opening, this rotation is never sent, so the printer still holds normal.
        Form.cmbRotate.SelectedIndex = 2
        OpenPrinter()
        Form.cmbRotate.SelectedIndex = 0
        Assert.Equal("RotatePrint:: OPOS_SUCCESS" & vbCrLf, Status)
        Assert.Equal("[Receipt] Rotation normal (was normal)" & Environment.NewLine, Printed)
    End Sub
End Class
