' One test a job of the printer's output events, which reach the status box; the slip's status
' events are in JobTests' slip test.
Public Class EventJobTests
    Inherits FormTest

    <Fact>
    Public Sub AsyncOutputsPrintAfterTheCallAndReportTheirIDs()
        OpenPrinter()
        SetInGrid("AsyncMode", True)
        Form.txtBoxPrint.Text = "async"
        Form.btnPrint.PerformClick()
        ' Under AsyncMode the output is posted to the form thread's message queue, so nothing
        ' prints and State reads busy until messages are pumped.
        Assert.Equal("", Printed)
        Assert.Equal(Of Integer)(POS.Devices.OPOSConstants.OPOS_S_BUSY, Form.printerObj.State)
        ' Pumping runs the posted output, which prints and reports OutputID 1; Click pumps again
        ' after queuing the barcode, which becomes ID 2.
        Application.DoEvents()
        Click(Form.btnSampBC)
        Assert.Equal("PrintNormal - Receipt:: OPOS_SUCCESS" & vbCrLf & "OutputCompleteEvent - OutputID :: 1" & vbCrLf &
                     "PrintBarcode - Sample:: OPOS_SUCCESS" & vbCrLf & "OutputCompleteEvent - OutputID :: 2" & vbCrLf, Status)
        Assert.Equal("[Receipt] async|[Receipt] Barcode UPCA 01234567891, height 50 dots, width 100 dots, alignment left, text none|",
                     Printed.Replace(Environment.NewLine, "|"))
    End Sub

    <Fact>
    Public Sub AsyncSlipWithNoFormRaisesErrorEventAndPrintsNothing()
        OpenPrinter()
        SetInGrid("AsyncMode", True)
        Click(Form.BtnPrnSlip)
        ' The slip call itself returns success; the missing form shows only when the posted output
        ' runs, as an ErrorEvent.
        Assert.Equal("PrintNormal - Slip:: OPOS_SUCCESS" & vbCrLf & "ErrorEvent:: Extended Error :: OPOS_EPTR_SLP_EMPTY" & vbCrLf, Status)
        Assert.Equal("", Printed)
    End Sub
End Class
