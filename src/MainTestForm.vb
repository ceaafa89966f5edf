' A test form that drives one OPOS POS printer and one OPOS cash drawer from buttons and combo
' boxes and logs every result to txtBoxStatus. Each device must go through Open, ClaimDevice and
' DeviceEnabled before its print, cut, rotate, bitmap, barcode or drawer calls can work, and is
' taken down in the reverse order. Every call's result code goes to DisplayErrorStatus, which
' turns it into a text line. The printer's StatusUpdate, Error and OutputComplete events are
' logged the same way, so the log shows direct results and asynchronous events interleaved.
Imports System.Drawing
Imports System.Windows.Forms

Public Class MainTestForm

    ''' <summary>
    ''' Declared WithEvents so that the Handles clauses below bind to its events; the one instance
    ''' created with the form is used by every printer handler for the form's lifetime.
    ''' </summary>
    Friend WithEvents printerObj As New POS.Devices.OPOSPOSPrinter
    ''' <summary>
    ''' The single cash drawer control; unlike the printer it has no event handlers here, so only
    ''' its direct return values and ResultCode are logged.
    ''' </summary>
    Friend WithEvents cdObj As New POS.Devices.OPOSCashDrawer

    ''' <summary>
    ''' Sets the first selection of each combo box and fills the barcode lists; setting
    ''' SelectedIndex raises SelectedIndexChanged, so cmbMapMode and cmbRotate handlers run here
    ''' before any device is opened.
    ''' </summary>
    Private Sub MainTestForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbPrinterName.SelectedIndex = 0
        lblBMPNum.Text = "Bmp Number" + vbCrLf + "(SetBitmap)"
        cmbRotate.SelectedIndex = 0
        cmbEsc.SelectedIndex = 0
        cmbMapMode.SelectedIndex = 0

        ' The order items are added here is what btnPrnBC_Click and btnSampBC_Click rely on: index
        ' 0, 1, 2 map to left, center, right and to above, below, none.
        cmbBCAlign.Items.Add("PTR_BC_LEFT")
        cmbBCAlign.Items.Add("PTR_BC_CENTER")
        cmbBCAlign.Items.Add("PTR_BC_RIGHT")
        cmbBCAlign.SelectedIndex = 1
        cmbBCTextPos.Items.Add("PTR_BC_TEXT_ABOVE")
        cmbBCTextPos.Items.Add("PTR_BC_TEXT_BELOW")
        cmbBCTextPos.Items.Add("PTR_BC_TEXT_NONE")
        cmbBCTextPos.SelectedIndex = 2

        ' Each item pairs the display name with the numeric symbology value that the barcode
        ' handlers read back through SelectedItem.BarcodeVal and pass to PrintBarCode.
        Dim bc As New BCItemData With {.BarcodeStr = "PTR_BCS_UPCA", .BarcodeVal = 101}
        cmbBCName.Items.Add(bc)
        bc = New BCItemData With {.BarcodeStr = "PTR_BCS_UPCE", .BarcodeVal = 102}
        cmbBCName.Items.Add(bc)
        bc = New BCItemData With {.BarcodeStr = "PTR_BCS_JAN8", .BarcodeVal = 103}
        cmbBCName.Items.Add(bc)
        bc = New BCItemData With {.BarcodeStr = "PTR_BCS_JAN13", .BarcodeVal = 104}
        cmbBCName.Items.Add(bc)
        bc = New BCItemData With {.BarcodeStr = "PTR_BCS_TF", .BarcodeVal = 105}
        cmbBCName.Items.Add(bc)
        bc = New BCItemData With {.BarcodeStr = "PTR_BCS_ITF", .BarcodeVal = 106}
        cmbBCName.Items.Add(bc)
        bc = New BCItemData With {.BarcodeStr = "PTR_BCS_Codabar", .BarcodeVal = 107}
        cmbBCName.Items.Add(bc)
        bc = New BCItemData With {.BarcodeStr = "PTR_BCS_Code39", .BarcodeVal = 108}
        cmbBCName.Items.Add(bc)
        bc = New BCItemData With {.BarcodeStr = "PTR_BCS_Code93", .BarcodeVal = 109}
        cmbBCName.Items.Add(bc)
        bc = New BCItemData With {.BarcodeStr = "PTR_BCS_Code128", .BarcodeVal = 110}
        cmbBCName.Items.Add(bc)

        bc = New BCItemData With {.BarcodeStr = "PTR_BCS_PDF417", .BarcodeVal = 201}
        cmbBCName.Items.Add(bc)
        bc = New BCItemData With {.BarcodeStr = "PTR_BCS_MAXICODE", .BarcodeVal = 202}
        cmbBCName.Items.Add(bc)
        bc = New BCItemData With {.BarcodeStr = "PTR_BCS_DATAMATRIX", .BarcodeVal = 203}
        cmbBCName.Items.Add(bc)
        bc = New BCItemData With {.BarcodeStr = "PTR_BCS_QRCODE", .BarcodeVal = 204}
        cmbBCName.Items.Add(bc)
        bc = New BCItemData With {.BarcodeStr = "PTR_BCS_UQRCODE", .BarcodeVal = 205}
        cmbBCName.Items.Add(bc)
        bc = New BCItemData With {.BarcodeStr = "PTR_BCS_AZTEC", .BarcodeVal = 206}
        cmbBCName.Items.Add(bc)
        bc = New BCItemData With {.BarcodeStr = "PTR_BCS_UPDF417", .BarcodeVal = 207}
        cmbBCName.Items.Add(bc)

        ' Selecting index 0 guarantees SelectedItem is set, which the barcode handlers read
        ' without a null check.
        cmbBCName.SelectedIndex = 0

        cmbBmpNum.SelectedIndex = 0
        cmbBmpWidth.SelectedIndex = 0
        cmbBMPAlign.SelectedIndex = 0

        ' Points the property grid at the live control object, so the grid shows and edits the
        ' printer's current properties.
        grdPrnProps.SelectedObject = printerObj
    End Sub

    ''' <summary>
    ''' Builds one log line per status update by mapping the numeric status code to its constant
    ''' name.
    ''' </summary>
    Public Sub StatusUpdateEventHandler(ByVal nStatus As Integer) Handles printerObj.StatusUpdateEvent
        Dim strStatus As String

        strStatus = "StatusUpdateEvent :: "

        ' A code matching none of the cases leaves only the "StatusUpdateEvent :: " prefix, so an
        ' unknown status still produces a line but without a number.
        Select Case (nStatus)
            Case 12
                strStatus += "PTR_SUE_COVER_OK"
            Case 11
                strStatus += "PTR_SUE_COVER_OPEN"
            Case 1001
                strStatus += "PTR_SUE_IDLE"
            Case 41
                strStatus += "PTR_SUE_JRN_CARTRIDGE_EMPTY"
            Case 42
                strStatus += "PTR_SUE_JRN_CARTRIDGE_NEAREMPTY"
            Case 44
                strStatus += "PTR_SUE_JRN_CARTRIDGE_OK"
            Case 61
                strStatus += "PTR_SUE_JRN_COVER_OK"
            Case 60
                strStatus += "PTR_SUE_JRN_COVER_OPEN"
            Case 21
                strStatus += "PTR_SUE_JRN_EMPTY"
            Case 43
                strStatus += "PTR_SUE_JRN_HEAD_CLEANING"
            Case 22
                strStatus += "PTR_SUE_JRN_NEAREMPTY"
            Case 23
                strStatus += "PTR_SUE_JRN_PAPEROK"
            Case 45
                strStatus += "PTR_SUE_REC_CARTRIDGE_EMPTY"
            Case 46
                strStatus += "PTR_SUE_REC_CARTRIDGE_NEAREMPTY"
            Case 48
                strStatus += "PTR_SUE_REC_CARTRIDGE_OK"

            Case 63
                strStatus += "PTR_SUE_REC_COVER_OK"
            Case 62
                strStatus += "PTR_SUE_REC_COVER_OPEN"
            Case 24
                strStatus += "PTR_SUE_REC_EMPTY"
            Case 47
                strStatus += "PTR_SUE_REC_HEAD_CLEANING"
            Case 25
                strStatus += "PTR_SUE_REC_NEAREMPTY"
            Case 26
                strStatus += "PTR_SUE_REC_PAPEROK"

            Case 49
                strStatus += "PTR_SUE_SLP_CARTRIDGE_EMPTY"
            Case 50
                strStatus += "PTR_SUE_SLP_CARTRIDGE_NEAREMPTY"
            Case 52
                strStatus += "PTR_SUE_SLP_CARTRIDGE_OK"

            Case 65
                strStatus += "PTR_SUE_SLP_COVER_OK"
            Case 64
                strStatus += "PTR_SUE_SLP_COVER_OPEN"
            Case 27
                strStatus += "PTR_SUE_SLP_EMPTY"
            Case 51
                strStatus += "PTR_SUE_SLP_HEAD_CLEANING"
            Case 28
                strStatus += "PTR_SUE_SLP_NEAREMPTY"
            Case 29
                strStatus += "PTR_SUE_SLP_PAPEROK"

        End Select

        txtBoxStatus.AppendText(strStatus + vbCrLf)

    End Sub

    ''' <summary>
    ''' Logs the error and extended code through DisplayErrorStatus; nErrLocus is ignored and
    ''' nErrRes is never assigned, so whatever response value the control passed in is returned
    ''' unchanged.
    ''' </summary>
    Public Sub ErrorEventHandler(ByVal nErrorCode As Integer, ByVal nErrExt As Integer, ByVal nErrLocus As Integer, ByRef nErrRes As Integer) Handles printerObj.ErrorEvent
        DisplayErrorStatus("ErrorEvent", nErrorCode, nErrExt)
    End Sub

    ''' <summary>
    ''' Logs the output ID, which lets a log reader match an asynchronous completion to the call
    ''' that queued it.
    ''' </summary>
    Public Sub OutputEventHandler(ByVal nOutputID As Integer) Handles printerObj.OutputCompleteEvent
        txtBoxStatus.AppendText("OutputCompleteEvent - OutputID :: " + Convert.ToString(nOutputID) + vbCrLf)
    End Sub

    ''' <summary>
    ''' Writes a fixed success line; the status code argument is not used.
    ''' </summary>
    Private Sub DisplayErrorStatusEvent(ByVal nStatusCode As Integer)
        txtBoxStatus.AppendText("StatusUpdateEvent:: OPOS_SUCCESS" + vbCrLf)
    End Sub

    ''' <summary>
    ''' Central logger: writes "strFunc:: " followed by the name of the result code, or the numeric
    ''' code when it matches no case, so every device call leaves exactly one line.
    ''' </summary>
    Private Sub DisplayErrorStatus(ByVal strFunc As String, ByVal nErrCode As Integer, ByVal nErrExt As Integer)

        Dim strError As String

        strError = strFunc + ":: "

        Select Case (nErrCode)
            Case POS.Devices.OPOSConstants.OPOS_SUCCESS
                txtBoxStatus.AppendText(strError + "OPOS_SUCCESS" + vbCrLf)

            Case POS.Devices.OPOSConstants.OPOS_E_BUSY
                txtBoxStatus.AppendText(strError + "OPOS_E_BUSY" + vbCrLf)

            Case POS.Devices.OPOSConstants.OPOS_E_CLAIMED
                txtBoxStatus.AppendText(strError + "OPOS_E_CLAIMED" + vbCrLf)

            Case POS.Devices.OPOSConstants.OPOS_E_CLOSED
                txtBoxStatus.AppendText(strError + "OPOS_E_CLOSED" + vbCrLf)

            Case POS.Devices.OPOSConstants.OPOS_E_DEPRECATED
                txtBoxStatus.AppendText(strError + "OPOS_E_DEPRECATED" + vbCrLf)

            Case POS.Devices.OPOSConstants.OPOS_E_DISABLED
                txtBoxStatus.AppendText(strError + "OPOS_E_DISABLED" + vbCrLf)

            Case POS.Devices.OPOSConstants.OPOS_E_EXISTS
                txtBoxStatus.AppendText(strError + "OPOS_E_EXISTS" + vbCrLf)

            Case POS.Devices.OPOSConstants.OPOS_E_FAILURE
                txtBoxStatus.AppendText(strError + "OPOS_E_FAILURE" + vbCrLf)

            Case POS.Devices.OPOSConstants.OPOS_E_ILLEGAL
                txtBoxStatus.AppendText(strError + "OPOS_E_ILLEGAL" + vbCrLf)

            Case POS.Devices.OPOSConstants.OPOS_E_NOEXIST
                txtBoxStatus.AppendText(strError + "OPOS_E_NOEXIST" + vbCrLf)

            Case POS.Devices.OPOSConstants.OPOS_E_NOHARDWARE
                txtBoxStatus.AppendText(strError + "OPOS_E_NOHARDWARE" + vbCrLf)

            Case POS.Devices.OPOSConstants.OPOS_E_NOSERVICE
                txtBoxStatus.AppendText(strError + "OPOS_E_NOSERVICE" + vbCrLf)

            Case POS.Devices.OPOSConstants.OPOS_E_NOTCLAIMED
                txtBoxStatus.AppendText(strError + "OPOS_E_NOTCLAIMED" + vbCrLf)

            Case POS.Devices.OPOSConstants.OPOS_E_OFFLINE
                txtBoxStatus.AppendText(strError + "OPOS_E_OFFLINE" + vbCrLf)

            Case POS.Devices.OPOSConstants.OPOS_E_TIMEOUT
                txtBoxStatus.AppendText(strError + "OPOS_E_TIMEOUT" + vbCrLf)

            Case POS.Devices.OPOSConstants.OPOS_EFIRMWARE_BAD_FILE
                txtBoxStatus.AppendText(strError + "OPOS_EFIRMWARE_BAD_FILE" + vbCrLf)

            ' Only OPOS_E_EXTENDED looks at nErrExt; callers that pass 0 instead of
            ' ResultCodeExtended will reach the inner Case Else unless a printer constant equals
            ' 0, printing the number they passed.
            Case POS.Devices.OPOSConstants.OPOS_E_EXTENDED

                Select Case (nErrExt)
                    Case POS.Devices.OPOSPOSPrinterConstants.OPOS_EPTR_BADFORMAT
                        txtBoxStatus.AppendText(strError + "Extended Error :: OPOS_EPTR_BADFORMAT" + vbCrLf)

                    Case POS.Devices.OPOSPOSPrinterConstants.OPOS_EPTR_COVER_OPEN
                        txtBoxStatus.AppendText(strError + "Extended Error :: OPOS_EPTR_COVER_OPEN" + vbCrLf)

                    Case POS.Devices.OPOSPOSPrinterConstants.OPOS_EPTR_REC_EMPTY
                        txtBoxStatus.AppendText(strError + "Extended Error :: OPOS_EPTR_REC_EMPTY" + vbCrLf)

                    Case POS.Devices.OPOSPOSPrinterConstants.OPOS_EPTR_SLP_EMPTY
                        txtBoxStatus.AppendText(strError + "Extended Error :: OPOS_EPTR_SLP_EMPTY" + vbCrLf)

                    Case Else
                        txtBoxStatus.AppendText(strError + "Extended Error ::" + Convert.ToString(nErrExt) + vbCrLf)

                End Select

            ' Unlisted codes are printed as their decimal value, for example "Open (Printer)::
            ' 123" for a code of 123.
            Case Else
                txtBoxStatus.AppendText(strError + Convert.ToString(nErrCode) + vbCrLf)

        End Select

    End Sub

    ''' <summary>
    ''' Runs the printer startup sequence Open, ClaimDevice, DeviceEnabled in the order OPOS
    ''' requires, logging each step.
    ''' </summary>
    Private Sub btnOCE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOCE.Click
        Dim nResultCode As Integer

        ' Only a closed printer may be opened; any other state logs a "Printer State" line and
        ' leaves without touching the device.
        If (printerObj.State <> POS.Devices.OPOSConstants.OPOS_S_CLOSED) Then
            DisplayErrorStatus("Printer State", POS.Devices.OPOSConstants.OPOS_S_CLOSED, 0)
            Exit Sub
        End If

        ' The selected combo item is used as the logical device name; later steps still run and
        ' log even if Open fails, so a failed open shows as a chain of error lines.
        nResultCode = printerObj.Open(cmbPrinterName.SelectedItem)
        DisplayErrorStatus("Open (Printer)", nResultCode, 0)
        ' 1000 is the claim timeout in milliseconds.
        nResultCode = printerObj.ClaimDevice(1000)
        DisplayErrorStatus("ClaimDevice (Printer)", nResultCode, 0)

        ' Enabling is a property set with no return value, so its outcome is read from ResultCode
        ' right after.
        printerObj.DeviceEnabled = True
        DisplayErrorStatus("DeviceEnabled (Printer)", printerObj.ResultCode, 0)

        ' The version fields are filled only if the enable actually took effect.
        If (printerObj.DeviceEnabled = True) Then
            txtSvcVersion.Text = printerObj.ServiceObjectVersion
            txtCtlVersion.Text = printerObj.ControlObjectVersion
        End If
    End Sub

    ''' <summary>
    ''' Prints the text box contents on the receipt station, including any escape sequences added
    ''' through btnInsertEsc_Click.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim nResultCode As Integer

        nResultCode = printerObj.PrintNormal(POS.Devices.OPOSPOSPrinterConstants.PTR_S_RECEIPT, txtBoxPrint.Text)
        DisplayErrorStatus("PrintNormal - Receipt", nResultCode, printerObj.ResultCodeExtended)
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        txtBoxStatus.Text = ""
    End Sub

    ''' <summary>
    ''' Appends the selected escape sequence template to the print text, substituting the typed
    ''' parameter and turning the letters ESC into the real escape character.
    ''' </summary>
    Private Sub btnInsertEsc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInsertEsc.Click
        Dim strEsc As String = cmbEsc.Text

        ' InStr is 1-based and returns 0 when absent, so "#" is replaced only when it sits at
        ' position 5 or 6; for a template such as "ESC|#C" the "#" is at position 5 and a typed
        ' "2" gives "ESC|2C". Replace swaps every "#", not just that one.
        If (InStr(strEsc, "#") = 5 Or InStr(strEsc, "#") = 6) Then
            strEsc = Replace(strEsc, "#", txtEsc.Text)
        End If

        ' Done after the parameter substitution, so an "ESC" typed into txtEsc is converted to
        ' Chr(27) as well.
        strEsc = Replace(strEsc, "ESC", Chr(27))

        txtBoxPrint.Text = txtBoxPrint.Text + strEsc
    End Sub

    Private Sub btnCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCut.Click

        Dim nResultCode As Integer
        ' 90 is passed as the cut percentage argument of CutPaper.
        nResultCode = printerObj.CutPaper(90)

        DisplayErrorStatus("CutPaper", nResultCode, printerObj.ResultCodeExtended)
    End Sub

    Private Sub btnValidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidate.Click

        Dim nResultCode As Integer
        ' Asks the service whether the receipt station could print this text without printing it;
        ' only the main result code is logged.
        nResultCode = printerObj.ValidateData(POS.Devices.OPOSPOSPrinterConstants.PTR_S_RECEIPT, txtBoxPrint.Text)
        DisplayErrorStatus("ValidateData", nResultCode, 0)

    End Sub

    Private Sub cmbMapMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMapMode.SelectedIndexChanged
        ' The mode sent is the combo index plus one, so the first entry sets MapMode 1; it is set
        ' even when the device is not enabled, including during form load.
        printerObj.MapMode = cmbMapMode.SelectedIndex + 1

    End Sub

    Private Sub cmbRotate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRotate.SelectedIndexChanged

        Dim nResultCode As Integer
        Dim nRotation As POS.Devices.OPOSPOSPrinterConstants = POS.Devices.OPOSPOSPrinterConstants.PTR_RP_NORMAL

        ' Leaves early while the printer is not enabled, which also stops the SelectedIndex set in
        ' the load handler from calling RotatePrint.
        If (printerObj.DeviceEnabled = False) Then
            Exit Sub
        End If

        ' Index 0 and any unlisted index keep PTR_RP_NORMAL.
        Select Case (cmbRotate.SelectedIndex)

            Case 1
                nRotation = POS.Devices.OPOSPOSPrinterConstants.PTR_RP_RIGHT90
            Case 2
                nRotation = POS.Devices.OPOSPOSPrinterConstants.PTR_RP_LEFT90
            Case 3
                nRotation = POS.Devices.OPOSPOSPrinterConstants.PTR_RP_ROTATE180
        End Select

        nResultCode = printerObj.RotatePrint(POS.Devices.OPOSPOSPrinterConstants.PTR_S_RECEIPT, nRotation)

        DisplayErrorStatus("RotatePrint", nResultCode, printerObj.ResultCodeExtended)
    End Sub

    Private Sub btnIntChk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIntChk.Click
        Dim nResultCode As Integer

        ' CheckHealth levels 1, 2 and 3 are used for the internal, external and interactive checks
        ' named in the three log labels.
        nResultCode = printerObj.CheckHealth(1)
        DisplayErrorStatus("CheckHealth - Internal", nResultCode, 0)
    End Sub

    Private Sub btnExtChk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExtChk.Click
        Dim nResultCode As Integer

        nResultCode = printerObj.CheckHealth(2)
        DisplayErrorStatus("CheckHealth - External", nResultCode, 0)

    End Sub

    Private Sub btnDlgChk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDlgChk.Click
        Dim nResultCode As Integer

        nResultCode = printerObj.CheckHealth(3)
        DisplayErrorStatus("CheckHealth - Interactive", nResultCode, 0)

    End Sub

    Private Sub btnBgnInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBgnInsert.Click
        Dim nResultCode As Integer

        ' 2000 is the timeout in milliseconds; slip insertion is a two-step pair, so EndInsertion
        ' must follow before slip printing.
        nResultCode = printerObj.BeginInsertion(2000)
        DisplayErrorStatus("BeginInsertion", nResultCode, printerObj.ResultCodeExtended)

    End Sub

    Private Sub btnEndInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEndInsert.Click
        Dim nResultCode As Integer

        ' Completes the insertion started by btnBgnInsert_Click.
        nResultCode = printerObj.EndInsertion()
        DisplayErrorStatus("EndInsertion", nResultCode, printerObj.ResultCodeExtended)

    End Sub

    Private Sub BtnBgnRemoval_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBgnRemoval.Click
        Dim nResultCode As Integer

        ' Same two-step pattern for removing the slip, with a 2000 ms timeout, finished by
        ' BtnEndRemoval_Click.
        nResultCode = printerObj.BeginRemoval(2000)
        DisplayErrorStatus("BeginRemoval", nResultCode, printerObj.ResultCodeExtended)

    End Sub

    Private Sub BtnEndRemoval_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEndRemoval.Click
        Dim nResultCode As Integer

        nResultCode = printerObj.EndRemoval()
        DisplayErrorStatus("EndRemoval", nResultCode, printerObj.ResultCodeExtended)
    End Sub

    Private Sub BtnPrnSlip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrnSlip.Click
        Dim nResultCode As Integer

        ' Same text as the receipt print but sent to the slip station, which the insertion buttons
        ' prepare.
        nResultCode = printerObj.PrintNormal(POS.Devices.OPOSPOSPrinterConstants.PTR_S_SLIP, txtBoxPrint.Text)
        DisplayErrorStatus("PrintNormal - Slip", nResultCode, printerObj.ResultCodeExtended)
    End Sub

    Private Sub btnSampBC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSampBC.Click
        ' SelectedItem is typed Object, so BarcodeVal is a late-bound member lookup.
        Dim nBarcode As Integer = cmbBCName.SelectedItem.BarcodeVal
        ' Default sample data used for any symbology not matched below; each If only overrides it,
        ' and since the values compared are distinct at most one applies.
        Dim strBCData As String = "012345678901"
        ' UPC-E and UPC-A get 11 digits, Code39 and Code128 ten, JAN8 seven; other symbologies
        ' keep the 12-digit default.
        If (nBarcode = POS.Devices.OPOSPOSPrinterConstants.PTR_BCS_UPCE) Then
            strBCData = "01234567891"
        End If
        If (nBarcode = POS.Devices.OPOSPOSPrinterConstants.PTR_BCS_UPCA) Then
            strBCData = "01234567891"
        End If
        If (nBarcode = POS.Devices.OPOSPOSPrinterConstants.PTR_BCS_Code39) Then
            strBCData = "0123456789"
        End If
        If (nBarcode = POS.Devices.OPOSPOSPrinterConstants.PTR_BCS_Code128) Then
            strBCData = "0123456789"
        End If
        If (nBarcode = POS.Devices.OPOSPOSPrinterConstants.PTR_BCS_JAN8) Then
            strBCData = "0123456"
        End If
        If (nBarcode = POS.Devices.OPOSPOSPrinterConstants.PTR_BCS_MAXICODE) Then
            strBCData = "Printco Systems Ltd."
        End If
        If (nBarcode = POS.Devices.OPOSPOSPrinterConstants.PTR_BCS_UQRCODE) Then
            strBCData = "WWW.PRINTCO.EXAMPLE"
        End If
        ' The two-dimensional symbologies listed here get the same text sample instead of digits.
        If ((nBarcode = POS.Devices.OPOSPOSPrinterConstants.PTR_BCS_DATAMATRIX) Or (nBarcode = POS.Devices.OPOSPOSPrinterConstants.PTR_BCS_QRCODE) Or (nBarcode = POS.Devices.OPOSPOSPrinterConstants.PTR_BCS_AZTEC) Or (nBarcode = POS.Devices.OPOSPOSPrinterConstants.PTR_BCS_UPDF417)) Then
            strBCData = "Printco Systems Ltd."
        End If

        Dim nResultCode As Integer

        ' Maps cmbBCTextPos index 0 to above, 1 to below, and anything else to none.
        Dim nTextPos As Integer = POS.Devices.OPOSPOSPrinterConstants.PTR_BC_TEXT_NONE
        If (cmbBCTextPos.SelectedIndex = 0) Then
            nTextPos = POS.Devices.OPOSPOSPrinterConstants.PTR_BC_TEXT_ABOVE
        End If
        If (cmbBCTextPos.SelectedIndex = 1) Then
            nTextPos = POS.Devices.OPOSPOSPrinterConstants.PTR_BC_TEXT_BELOW
        End If

        ' The sample always prints on the receipt station with fixed height 50, width 100 and left
        ' alignment, ignoring cmbBCAlign and the height and width boxes.
        nResultCode = printerObj.PrintBarCode(POS.Devices.OPOSPOSPrinterConstants.PTR_S_RECEIPT, strBCData, nBarcode, 50, 100, POS.Devices.OPOSPOSPrinterConstants.PTR_BC_LEFT, nTextPos)


        DisplayErrorStatus("PrintBarcode - Sample", nResultCode, printerObj.ResultCodeExtended)

    End Sub

    Private Sub btnPrnBC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrnBC.Click
        ' Uses the same late-bound read of the selected symbology as the sample button, but prints
        ' the user's data.
        Dim nBarcode As Integer = cmbBCName.SelectedItem.BarcodeVal
        Dim strBCData As String = txtBCData.Text

        ' Empty input is rejected before any device call; only emptiness is checked, not whether
        ' the data suits the symbology.
        If (strBCData.Length = 0) Then
            MessageBox.Show("Invalid barcode data.")
            Exit Sub
        End If

        ' Or evaluates both sides; either box being empty stops the print.
        If (txtBCHeight.Text.Length = 0 Or txtBCWidth.Text.Length = 0) Then
            MessageBox.Show("Invalid height or width values.")
            Exit Sub
        End If

        ' CInt accepts numeric text but throws on non-numeric text, which these checks do not
        ' catch.
        Dim nHeight As Integer = CInt(txtBCHeight.Text)
        Dim nWidth As Integer = CInt(txtBCWidth.Text)
        Dim nAlignment As Integer = POS.Devices.OPOSPOSPrinterConstants.PTR_BC_LEFT

        ' Index 0 or no selection leaves left alignment.
        If (cmbBCAlign.SelectedIndex = 1) Then
            nAlignment = POS.Devices.OPOSPOSPrinterConstants.PTR_BC_CENTER
        End If
        If (cmbBCAlign.SelectedIndex = 2) Then
            nAlignment = POS.Devices.OPOSPOSPrinterConstants.PTR_BC_RIGHT
        End If

        Dim nResultCode As Integer
        Dim nTextPos As Integer = POS.Devices.OPOSPOSPrinterConstants.PTR_BC_TEXT_NONE
        If (cmbBCTextPos.SelectedIndex = 0) Then
            nTextPos = POS.Devices.OPOSPOSPrinterConstants.PTR_BC_TEXT_ABOVE
        End If
        If (cmbBCTextPos.SelectedIndex = 1) Then
            nTextPos = POS.Devices.OPOSPOSPrinterConstants.PTR_BC_TEXT_BELOW
        End If

        ' Height and width go to the service exactly as typed, in the printer's current MapMode
        ' units.
        nResultCode = printerObj.PrintBarCode(POS.Devices.OPOSPOSPrinterConstants.PTR_S_RECEIPT, strBCData, nBarcode, nHeight, nWidth, nAlignment, nTextPos)

        DisplayErrorStatus("PrintBarCode", nResultCode, printerObj.ResultCodeExtended)

    End Sub

    Private Sub btnDRC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDRC.Click
        Dim nResultCode As Integer

        ' Takes the printer down in the reverse of the open order: disable, release, close; each
        ' step runs and logs even if the one before it failed.
        printerObj.DeviceEnabled = False
        DisplayErrorStatus("DeviceDisabled (Printer)", printerObj.ResultCode, 0)
        nResultCode = printerObj.ReleaseDevice()
        DisplayErrorStatus("ReleaseDevice (Printer)", nResultCode, 0)
        nResultCode = printerObj.Close()
        DisplayErrorStatus("Close (Printer)", nResultCode, 0)
    End Sub

    ''' <summary>
    ''' Lets the user pick a file path for the bitmap print and SetBitmap buttons; the path is only
    ''' stored in txtBmpFile.
    ''' </summary>
    Private Sub btnSelBitmap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelBitmap.Click
        Dim dlg As New OpenFileDialog

        dlg.Title = "Open File Dialog"
        dlg.Filter = "All files (*.*)|*.*|All files (*.*)|*.*"
        dlg.FilterIndex = 2

        If dlg.ShowDialog() = DialogResult.OK Then
            txtBmpFile.Text = dlg.FileName
        End If
    End Sub

    Private Sub btnPrnBmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrnBmp.Click
        If (txtBmpFile.Text.Length = 0) Then
            MessageBox.Show("Invalid bitmap filename.")
            Exit Sub
        End If

        If (cmbBmpWidth.Text.Length = 0) Then
            MessageBox.Show("Invalid bitmap width.")
            Exit Sub
        End If

        Dim nAlignment As Integer
        Dim nBmpWidth As Integer
        Dim nResultCode As Integer

        ' The text "PTR_BM_ASIS" maps to the constant; any other text must parse as a number or
        ' CInt throws.
        If (cmbBmpWidth.Text = "PTR_BM_ASIS") Then
            nBmpWidth = POS.Devices.OPOSPOSPrinterConstants.PTR_BM_ASIS
        Else
            nBmpWidth = CInt(cmbBmpWidth.Text)
        End If

        ' Alignment defaults to left and is switched by exact text match on the combo, so
        ' unmatched text keeps left.
        nAlignment = POS.Devices.OPOSPOSPrinterConstants.PTR_BM_LEFT

        If (cmbBMPAlign.Text = "PTR_BM_CENTER") Then
            nAlignment = POS.Devices.OPOSPOSPrinterConstants.PTR_BM_CENTER
        End If

        If (cmbBMPAlign.Text = "PTR_BM_RIGHT") Then
            nAlignment = POS.Devices.OPOSPOSPrinterConstants.PTR_BM_RIGHT
        End If

        ' Prints the bitmap immediately on the receipt station.
        nResultCode = printerObj.PrintBitmap(POS.Devices.OPOSPOSPrinterConstants.PTR_S_RECEIPT, txtBmpFile.Text, nBmpWidth, nAlignment)

        DisplayErrorStatus("PrintBitmap", nResultCode, printerObj.ResultCodeExtended)
    End Sub

    Private Sub btnSetBmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetBmp.Click
        If (txtBmpFile.Text.Length = 0) Then
            MessageBox.Show("Invalid bitmap filename.")
            Exit Sub
        End If

        If (cmbBmpWidth.Text.Length = 0) Then
            MessageBox.Show("Invalid bitmap width.")
            Exit Sub
        End If

        Dim nAlignment As Integer
        Dim nBmpWidth As Integer
        Dim nBmpNum As Integer
        Dim nResultCode As Integer

        If (cmbBmpWidth.Text = "PTR_BM_ASIS") Then
            nBmpWidth = POS.Devices.OPOSPOSPrinterConstants.PTR_BM_ASIS
        Else
            nBmpWidth = CInt(cmbBmpWidth.Text)
        End If

        nAlignment = POS.Devices.OPOSPOSPrinterConstants.PTR_BM_LEFT

        If (cmbBMPAlign.Text = "PTR_BM_CENTER") Then
            nAlignment = POS.Devices.OPOSPOSPrinterConstants.PTR_BM_CENTER
        End If

        If (cmbBMPAlign.Text = "PTR_BM_RIGHT") Then
            nAlignment = POS.Devices.OPOSPOSPrinterConstants.PTR_BM_RIGHT
        End If

        ' Unlike PrintBitmap this stores the bitmap under the number from cmbBmpNum on the receipt
        ' station rather than printing it; the number text must parse with CInt.
        nBmpNum = CInt(cmbBmpNum.Text)
        nResultCode = printerObj.SetBitmap(nBmpNum, POS.Devices.OPOSPOSPrinterConstants.PTR_S_RECEIPT, txtBmpFile.Text, nBmpWidth, nAlignment)

        DisplayErrorStatus("SetBitmap", nResultCode, printerObj.ResultCodeExtended)
    End Sub

    Private Sub btnOpenCD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenCD.Click
        Dim nResultCode As Integer

        ' Opening the drawer needs the cash drawer opened, claimed and enabled first through
        ' btnOCECD_Click.
        nResultCode = cdObj.OpenDrawer()
        DisplayErrorStatus("OpenDrawer", nResultCode, 0)

        If (chkDrawerClose.Checked = True) Then
            ' Blocks until the drawer is closed; the four numbers are the beep timing arguments of
            ' WaitForDrawerClose, with 3000 ms as the first.
            nResultCode = cdObj.WaitForDrawerClose(3000, 0, 250, 250)
            DisplayErrorStatus("WaitForDrawerClose", nResultCode, 0)
        End If

    End Sub

    Private Sub btnOCECD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOCECD.Click
        Dim nResultCode As Integer

        ' Runs the same Open, ClaimDevice, DeviceEnabled sequence as the printer, with a fixed
        ' device name and a 1000 ms claim timeout, and no state check first.
        nResultCode = cdObj.Open("PcOSSeries")
        DisplayErrorStatus("Open (CashDrawer)", nResultCode, 0)
        nResultCode = cdObj.ClaimDevice(1000)
        DisplayErrorStatus("ClaimDevice (CashDrawer)", nResultCode, 0)

        cdObj.DeviceEnabled = True
        DisplayErrorStatus("DeviceEnabled (CashDrawer)", cdObj.ResultCode, 0)

    End Sub

    Private Sub btnDRCCD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDRCCD.Click
        Dim nResultCode As Integer

        ' Mirrors the printer shutdown: disable, release, close, logging each result.
        cdObj.DeviceEnabled = False
        DisplayErrorStatus("DeviceDisabled (CashDrawer)", cdObj.ResultCode, 0)
        nResultCode = cdObj.ReleaseDevice()
        DisplayErrorStatus("ReleaseDevice (CashDrawer)", nResultCode, 0)
        nResultCode = cdObj.Close()
        DisplayErrorStatus("Close (CashDrawer)", nResultCode, 0)
    End Sub
End Class
