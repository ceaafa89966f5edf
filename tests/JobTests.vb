' One test a job of the form, clicked as a person would.
Public Class JobTests
    Inherits FormTest

    <Fact>
    Public Sub StartFillsBothTabsAndTheCombos()
        Assert.Equal({"Printer/Cash Drawer Test", "Printer Properties"}, Form.TabControl1.TabPages.Cast(Of TabPage).Select(Function(p) p.Text))
        Assert.Equal("SeriesAutoDetect", Form.cmbPrinterName.Text)
        ' 17 is the number of PTR_BCS_* values in the stub's enum, UPCA through UPDF417.
        Assert.Equal(17, Form.cmbBCName.Items.Count)
        Assert.Equal("PTR_BCS_UPCA", Form.cmbBCName.Text)
        Assert.Equal("PTR_BC_CENTER", Form.cmbBCAlign.Text)
        Assert.Equal("PTR_BC_TEXT_NONE", Form.cmbBCTextPos.Text)
    End Sub

    <Fact>
    Public Sub OpenClaimEnableThenDisableReleaseClose()
        Click(Form.btnOCE)
        Assert.Equal("Open (Printer):: OPOS_SUCCESS" & vbCrLf & "ClaimDevice (Printer):: OPOS_SUCCESS" & vbCrLf &
                     "DeviceEnabled (Printer):: OPOS_SUCCESS" & vbCrLf, Status)
        ' Both boxes show the stub's fixed version value for the service and control objects.
        Assert.Equal("1014000", Form.txtSvcVersion.Text)
        Assert.Equal("1014000", Form.txtCtlVersion.Text)
        Form.txtBoxStatus.Clear()
        Click(Form.btnOCE, Form.btnDRC)
        Assert.Equal("Printer State:: 1" & vbCrLf & "DeviceDisabled (Printer):: OPOS_SUCCESS" & vbCrLf &
                     "ReleaseDevice (Printer):: OPOS_SUCCESS" & vbCrLf & "Close (Printer):: OPOS_SUCCESS" & vbCrLf, Status)
    End Sub

    <Fact>
    Public Sub PrintNormalPrintsTheTextOnTheReceiptOnceOpen()
        Click(Form.btnPrint)
        ' Refused checks readiness first, so a closed printer returns OPOS_E_CLOSED before any
        ' text is split or printed.
        Assert.Equal("PrintNormal - Receipt:: OPOS_E_CLOSED" & vbCrLf, Status)
        Assert.Equal("", Printed)
        OpenPrinter()
        Click(Form.btnPrint)
        Assert.Equal("PrintNormal - Receipt:: OPOS_SUCCESS" & vbCrLf, Status)
        ' The last receipt line is empty: PrintNormal drops only one trailing empty piece after
        ' splitting on LF, so any further empty piece in the form's default text prints as a bare
        ' receipt line.
        Assert.Equal("[Receipt] Printco OPOS Driver|[Receipt] Print Test line1|[Receipt] Print Test line2|" &
                     "[Receipt] Print Test line3|[Receipt] |", Printed.Replace(Environment.NewLine, "|"))
    End Sub

    <Fact>
    Public Sub InsertEscapePutsTheSequenceWithTheValue()
        Form.txtBoxPrint.Text = "A"
        Form.cmbEsc.SelectedItem = "ESC|#fC"
        Form.txtEsc.Text = "2"
        Click(Form.btnInsertEsc)
        Assert.Equal("A" & ChrW(27) & "|2fC", Form.txtBoxPrint.Text)
    End Sub

    <Fact>
    Public Sub CutValidateMapModeAndRotate()
        OpenPrinter()
        ' The default text validates; the appended ESC|2x then fails, because the pattern needs a
        ' capital letter to end a sequence, so the match count falls one short of the ESC count.
        Click(Form.btnCut, Form.btnValidate)
        Form.txtBoxPrint.AppendText(ChrW(27) & "|2x")
        Click(Form.btnValidate)
        ' MapMode index 3 gives MapMode 4 and writes no status line; rotation index 1 sends
        ' PTR_RP_RIGHT90, printed as right 90 with the previous normal.
        Form.cmbMapMode.SelectedIndex = 3
        Form.cmbRotate.SelectedIndex = 1
        Assert.Equal("CutPaper:: OPOS_SUCCESS" & vbCrLf & "ValidateData:: OPOS_SUCCESS" & vbCrLf &
                     "ValidateData:: OPOS_E_ILLEGAL" & vbCrLf & "RotatePrint:: OPOS_SUCCESS" & vbCrLf, Status)
        Assert.Equal(4, Form.printerObj.MapMode)
        Assert.Contains("[Receipt] Cut 90%", Printed)
        Assert.Contains("[Receipt] Rotation right 90 (was normal)", Printed)
    End Sub

    <Fact>
    Public Sub CheckHealthAtEachLevel()
        OpenPrinter()
        ' Internal prints nothing, External and Interactive each print one receipt test line, and
        ' CheckHealthText keeps only the last level's text.
        Click(Form.btnIntChk, Form.btnExtChk, Form.btnDlgChk)
        Assert.Equal("CheckHealth - Internal:: OPOS_SUCCESS" & vbCrLf & "CheckHealth - External:: OPOS_SUCCESS" & vbCrLf &
                     "CheckHealth - Interactive:: OPOS_SUCCESS" & vbCrLf, Status)
        Assert.Equal("Interactive HCheck: Successful", Form.printerObj.CheckHealthText)
        Assert.Contains("[Receipt] External CheckHealth test line", Printed)
    End Sub

    <Fact>
    Public Sub SlipPrintsOnlyWithAFormInsertedAndReportsItsStatus()
        OpenPrinter()
        Form.txtBoxPrint.Text = "slip"
        ' The first slip print fails with no form in; EndInsertion marks the form in and raises
        ' PTR_SUE_SLP_PAPEROK, so the second print succeeds; EndRemoval marks it out and raises
        ' PTR_SUE_SLP_EMPTY, so the third fails. Each status event line follows its End call
        ' because Click pumps the posted event at once.
        Click(Form.BtnPrnSlip, Form.btnBgnInsert, Form.btnEndInsert, Form.BtnPrnSlip, Form.BtnBgnRemoval, Form.BtnEndRemoval, Form.BtnPrnSlip)
        Assert.Equal("PrintNormal - Slip:: Extended Error :: OPOS_EPTR_SLP_EMPTY" & vbCrLf & "BeginInsertion:: OPOS_SUCCESS" & vbCrLf &
                     "EndInsertion:: OPOS_SUCCESS" & vbCrLf & "StatusUpdateEvent :: PTR_SUE_SLP_PAPEROK" & vbCrLf &
                     "PrintNormal - Slip:: OPOS_SUCCESS" & vbCrLf & "BeginRemoval:: OPOS_SUCCESS" & vbCrLf &
                     "EndRemoval:: OPOS_SUCCESS" & vbCrLf & "StatusUpdateEvent :: PTR_SUE_SLP_EMPTY" & vbCrLf &
                     "PrintNormal - Slip:: Extended Error :: OPOS_EPTR_SLP_EMPTY" & vbCrLf, Status)
        Assert.Equal("[Slip] slip" & Environment.NewLine, Printed)
    End Sub

    <Fact>
    Public Sub SampleBarcodePrintsForEverySymbology()
        OpenPrinter()
        ' Substring(8) strips the PTR_BCS_ prefix, so PTR_BCS_QRCODE must appear as Barcode
        ' QRCODE; each sample's data has to pass FitsSymbology, or the status would show
        ' OPOS_E_ILLEGAL.
        For index As Integer = 0 To Form.cmbBCName.Items.Count - 1
            Form.cmbBCName.SelectedIndex = index
            Click(Form.btnSampBC)
            Assert.Contains($"Barcode {Form.cmbBCName.Text.Substring(8)} ", Printed)
        Next
        Assert.DoesNotContain("ILLEGAL", Status)
    End Sub

    <Fact>
    Public Sub PrintBarcodeTakesTheTypedFields()
        OpenPrinter()
        ' Index 9 is Code128, whose any-text rule lets ABC-42 through; after opening, MapMode is
        ' 1, so height and width print in dots.
        Form.cmbBCName.SelectedIndex = 9
        Form.txtBCData.Text = "ABC-42"
        Form.txtBCHeight.Text = "80"
        Form.txtBCWidth.Text = "200"
        Form.cmbBCAlign.SelectedIndex = 2
        ' Alignment index 2 comes out as right and text position index 0 as above.
        Form.cmbBCTextPos.SelectedIndex = 0
        Click(Form.btnPrnBC)
        Assert.Equal("PrintBarCode:: OPOS_SUCCESS" & vbCrLf, Status)
        Assert.Equal("[Receipt] Barcode Code128 ABC-42, height 80 dots, width 200 dots, alignment right, text above" & Environment.NewLine, Printed)
    End Sub

    <Fact>
    Public Sub PrintAndSetBitmapOnAnImageFile()
        ' A 40x30 PNG written to the temp folder gives BitmapLine a real image whose size it can
        ' read.
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "DordaRio.Tests.png")
        Using picture As New Drawing.Bitmap(40, 30)
            picture.Save(file, Drawing.Imaging.ImageFormat.Png)
        End Using
        OpenPrinter()
        Form.txtBmpFile.Text = file
        Form.cmbBMPAlign.SelectedIndex = 1
        ' Bitmap number index 2 stores the bitmap as number 3, which ESC|3B refers to below.
        Form.cmbBmpNum.SelectedIndex = 2
        Click(Form.btnPrnBmp, Form.btnSetBmp)
        Form.txtBoxPrint.Text = ""
        Form.cmbEsc.SelectedItem = "ESC|#B"
        Form.txtEsc.Text = "3"
        Click(Form.btnInsertEsc, Form.btnPrint)
        Assert.Equal("PrintBitmap:: OPOS_SUCCESS" & vbCrLf & "SetBitmap:: OPOS_SUCCESS" & vbCrLf &
                     "PrintNormal - Receipt:: OPOS_SUCCESS" & vbCrLf, Status)
        Dim line As String = $"[Receipt] Bitmap {file} 40x30 px, width as is, alignment center" & Environment.NewLine
        ' Both lines are the same: PrintBitmap prints its line directly, and PrintNormal swaps
        ' ESC|3B for the line SetBitmap stored, width as is and alignment center from index 1.
        Assert.Equal(line & line, Printed)
    End Sub

    <Fact>
    Public Sub CashDrawerOpensAndIsWaitedForToClose()
        ' The first OpenDrawer is sent alone; with chkDrawerClose checked the second is followed
        ' by WaitForDrawerClose, which in the stub sleeps beepTimeout ms and then prints the
        ' drawer closed.
        Click(Form.btnOCECD, Form.btnOpenCD)
        Form.chkDrawerClose.Checked = True
        Click(Form.btnOpenCD, Form.btnDRCCD)
        Assert.Equal("Open (CashDrawer):: OPOS_SUCCESS" & vbCrLf & "ClaimDevice (CashDrawer):: OPOS_SUCCESS" & vbCrLf &
                     "DeviceEnabled (CashDrawer):: OPOS_SUCCESS" & vbCrLf & "OpenDrawer:: OPOS_SUCCESS" & vbCrLf &
                     "OpenDrawer:: OPOS_SUCCESS" & vbCrLf & "WaitForDrawerClose:: OPOS_SUCCESS" & vbCrLf &
                     "DeviceDisabled (CashDrawer):: OPOS_SUCCESS" & vbCrLf & "ReleaseDevice (CashDrawer):: OPOS_SUCCESS" & vbCrLf &
                     "Close (CashDrawer):: OPOS_SUCCESS" & vbCrLf, Status)
        Assert.Equal("[CashDrawer] Drawer opened|[CashDrawer] Drawer opened|[CashDrawer] Drawer closed|", Printed.Replace(Environment.NewLine, "|"))
    End Sub

    <Fact>
    Public Sub ClearAndThePropertiesTab()
        OpenPrinter()
        Click(Form.btnCut)
        ' btnClear empties the status box, wiping the CutPaper line just written.
        Click(Form.btnClear)
        Assert.Equal("", Status)
        ' SetInGrid writes through the grid's property descriptor on printerObj itself, so MapMode
        ' 2 lands on the object the buttons use.
        SetInGrid("MapMode", 2)
        Assert.Same(Form.printerObj, Form.grdPrnProps.SelectedObject)
        Assert.Equal(2, Form.printerObj.MapMode)
    End Sub
End Class
