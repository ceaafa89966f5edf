<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainTestForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbPrinterName = New System.Windows.Forms.ComboBox()
        Me.btnOCE = New System.Windows.Forms.Button()
        Me.txtBoxStatus = New System.Windows.Forms.TextBox()
        Me.txtBoxPrint = New System.Windows.Forms.TextBox()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.cmbMapMode = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnInsertEsc = New System.Windows.Forms.Button()
        Me.cmbEsc = New System.Windows.Forms.ComboBox()
        Me.txtEsc = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbRotate = New System.Windows.Forms.ComboBox()
        Me.btnValidate = New System.Windows.Forms.Button()
        Me.btnCut = New System.Windows.Forms.Button()
        Me.btnBgnInsert = New System.Windows.Forms.Button()
        Me.btnEndInsert = New System.Windows.Forms.Button()
        Me.BtnEndRemoval = New System.Windows.Forms.Button()
        Me.BtnBgnRemoval = New System.Windows.Forms.Button()
        Me.BtnPrnSlip = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnSampBC = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnPrnBC = New System.Windows.Forms.Button()
        Me.cmbBCTextPos = New System.Windows.Forms.ComboBox()
        Me.cmbBCAlign = New System.Windows.Forms.ComboBox()
        Me.txtBCWidth = New System.Windows.Forms.TextBox()
        Me.txtBCHeight = New System.Windows.Forms.TextBox()
        Me.txtBCData = New System.Windows.Forms.TextBox()
        Me.cmbBCName = New System.Windows.Forms.ComboBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lblBMPNum = New System.Windows.Forms.Label()
        Me.cmbBmpNum = New System.Windows.Forms.ComboBox()
        Me.btnPrnBmp = New System.Windows.Forms.Button()
        Me.btnSetBmp = New System.Windows.Forms.Button()
        Me.cmbBmpWidth = New System.Windows.Forms.ComboBox()
        Me.cmbBMPAlign = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblAlign = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnSelBitmap = New System.Windows.Forms.Button()
        Me.txtBmpFile = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.btnDlgChk = New System.Windows.Forms.Button()
        Me.btnExtChk = New System.Windows.Forms.Button()
        Me.btnIntChk = New System.Windows.Forms.Button()
        Me.btnDRC = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtSvcVersion = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtCtlVersion = New System.Windows.Forms.TextBox()
        Me.grpCash = New System.Windows.Forms.GroupBox()
        Me.chkDrawerClose = New System.Windows.Forms.CheckBox()
        Me.btnOpenCD = New System.Windows.Forms.Button()
        Me.btnDRCCD = New System.Windows.Forms.Button()
        Me.btnOCECD = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.grdPrnProps = New System.Windows.Forms.PropertyGrid()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.grpCash.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Printer Name"
        '
        'cmbPrinterName
        '
        Me.cmbPrinterName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrinterName.FormattingEnabled = True
        Me.cmbPrinterName.Items.AddRange(New Object() {"SeriesAutoDetect", "Series50", "Series80", "Series90", "Series150", "Series180", "Series280", "Series430", "Series500", "Series510", "Series610", "Series1000", "Series1500", "Series1580", "Series2500", "Series8000", "Series9000"})
        Me.cmbPrinterName.Location = New System.Drawing.Point(82, 8)
        Me.cmbPrinterName.Name = "cmbPrinterName"
        Me.cmbPrinterName.Size = New System.Drawing.Size(131, 21)
        Me.cmbPrinterName.TabIndex = 5
        '
        'btnOCE
        '
        Me.btnOCE.Location = New System.Drawing.Point(219, 6)
        Me.btnOCE.Name = "btnOCE"
        Me.btnOCE.Size = New System.Drawing.Size(125, 23)
        Me.btnOCE.TabIndex = 6
        Me.btnOCE.Text = "Open/Claim/Enable"
        Me.btnOCE.UseVisualStyleBackColor = True
        '
        'txtBoxStatus
        '
        Me.txtBoxStatus.Location = New System.Drawing.Point(6, 494)
        Me.txtBoxStatus.Multiline = True
        Me.txtBoxStatus.Name = "txtBoxStatus"
        Me.txtBoxStatus.Size = New System.Drawing.Size(794, 85)
        Me.txtBoxStatus.TabIndex = 7
        '
        'txtBoxPrint
        '
        Me.txtBoxPrint.Location = New System.Drawing.Point(132, 133)
        Me.txtBoxPrint.Multiline = True
        Me.txtBoxPrint.Name = "txtBoxPrint"
        Me.txtBoxPrint.Size = New System.Drawing.Size(357, 101)
        Me.txtBoxPrint.TabIndex = 8
        Me.txtBoxPrint.Text = "Printco OPOS Driver" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Print Test line1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Print Test line2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Print Test line3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(186, 19)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(108, 23)
        Me.btnPrint.TabIndex = 9
        Me.btnPrint.Text = "PrintNormal - Rec"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(6, 465)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(75, 23)
        Me.btnClear.TabIndex = 10
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'cmbMapMode
        '
        Me.cmbMapMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMapMode.FormattingEnabled = True
        Me.cmbMapMode.Items.AddRange(New Object() {"Dots", "Twips", "English", "Metric"})
        Me.cmbMapMode.Location = New System.Drawing.Point(503, 77)
        Me.cmbMapMode.Name = "cmbMapMode"
        Me.cmbMapMode.Size = New System.Drawing.Size(121, 21)
        Me.cmbMapMode.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(500, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "MapMode"
        '
        'btnInsertEsc
        '
        Me.btnInsertEsc.Location = New System.Drawing.Point(132, 104)
        Me.btnInsertEsc.Name = "btnInsertEsc"
        Me.btnInsertEsc.Size = New System.Drawing.Size(85, 23)
        Me.btnInsertEsc.TabIndex = 13
        Me.btnInsertEsc.Text = "Insert Escape"
        Me.btnInsertEsc.UseVisualStyleBackColor = True
        '
        'cmbEsc
        '
        Me.cmbEsc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEsc.FormattingEnabled = True
        Me.cmbEsc.Items.AddRange(New Object() {"ESC|1A", "ESC|cA", "ESC|rA", "ESC|#B", "ESC|1C", "ESC|2C", "ESC|3C", "ESC|4C", "ESC|bC", "ESC|!bC", "ESC|tbC", "ESC|!tbC", "ESC|#fC", "ESC|#hC", "ESC|iC", "ESC|!iC", "ESC|tpC", "ESC|!tpC", "ESC|#rC", "ESC|#sC", "ESC|#uC", "ESC|!#uC", "ESC|#vC", "ESC|rvC", "ESC|!rvC", "ESC|#E", "ESC|#lF", "ESC|#rF", "ESC|#uF", "ESC|bL", "ESC|sL", "ESC|tL", "ESC|N", "ESC|#P", "ESC|#fP", "ESC|#sP", "ESC|#R", "ESC|#fT"})
        Me.cmbEsc.Location = New System.Drawing.Point(223, 105)
        Me.cmbEsc.Name = "cmbEsc"
        Me.cmbEsc.Size = New System.Drawing.Size(106, 21)
        Me.cmbEsc.TabIndex = 14
        '
        'txtEsc
        '
        Me.txtEsc.Location = New System.Drawing.Point(389, 105)
        Me.txtEsc.Name = "txtEsc"
        Me.txtEsc.Size = New System.Drawing.Size(100, 20)
        Me.txtEsc.TabIndex = 15
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(341, 109)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "# Value"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(676, 61)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Rotate"
        '
        'cmbRotate
        '
        Me.cmbRotate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRotate.FormattingEnabled = True
        Me.cmbRotate.Items.AddRange(New Object() {"Normal", "Right 90", "Left 90", "180"})
        Me.cmbRotate.Location = New System.Drawing.Point(681, 77)
        Me.cmbRotate.Name = "cmbRotate"
        Me.cmbRotate.Size = New System.Drawing.Size(121, 21)
        Me.cmbRotate.TabIndex = 18
        '
        'btnValidate
        '
        Me.btnValidate.Location = New System.Drawing.Point(97, 19)
        Me.btnValidate.Name = "btnValidate"
        Me.btnValidate.Size = New System.Drawing.Size(82, 23)
        Me.btnValidate.TabIndex = 21
        Me.btnValidate.Text = "ValidateData"
        Me.btnValidate.UseVisualStyleBackColor = True
        '
        'btnCut
        '
        Me.btnCut.Location = New System.Drawing.Point(9, 19)
        Me.btnCut.Name = "btnCut"
        Me.btnCut.Size = New System.Drawing.Size(82, 23)
        Me.btnCut.TabIndex = 22
        Me.btnCut.Text = "Cut Receipt"
        Me.btnCut.UseVisualStyleBackColor = True
        '
        'btnBgnInsert
        '
        Me.btnBgnInsert.Location = New System.Drawing.Point(6, 19)
        Me.btnBgnInsert.Name = "btnBgnInsert"
        Me.btnBgnInsert.Size = New System.Drawing.Size(88, 23)
        Me.btnBgnInsert.TabIndex = 26
        Me.btnBgnInsert.Text = "Begin Insertion"
        Me.btnBgnInsert.UseVisualStyleBackColor = True
        '
        'btnEndInsert
        '
        Me.btnEndInsert.Location = New System.Drawing.Point(100, 19)
        Me.btnEndInsert.Name = "btnEndInsert"
        Me.btnEndInsert.Size = New System.Drawing.Size(88, 23)
        Me.btnEndInsert.TabIndex = 27
        Me.btnEndInsert.Text = "End Insertion"
        Me.btnEndInsert.UseVisualStyleBackColor = True
        '
        'BtnEndRemoval
        '
        Me.BtnEndRemoval.Location = New System.Drawing.Point(100, 48)
        Me.BtnEndRemoval.Name = "BtnEndRemoval"
        Me.BtnEndRemoval.Size = New System.Drawing.Size(88, 23)
        Me.BtnEndRemoval.TabIndex = 29
        Me.BtnEndRemoval.Text = "End Removal"
        Me.BtnEndRemoval.UseVisualStyleBackColor = True
        '
        'BtnBgnRemoval
        '
        Me.BtnBgnRemoval.Location = New System.Drawing.Point(6, 48)
        Me.BtnBgnRemoval.Name = "BtnBgnRemoval"
        Me.BtnBgnRemoval.Size = New System.Drawing.Size(88, 23)
        Me.BtnBgnRemoval.TabIndex = 28
        Me.BtnBgnRemoval.Text = "Begin Removal"
        Me.BtnBgnRemoval.UseVisualStyleBackColor = True
        '
        'BtnPrnSlip
        '
        Me.BtnPrnSlip.Location = New System.Drawing.Point(193, 30)
        Me.BtnPrnSlip.Name = "BtnPrnSlip"
        Me.BtnPrnSlip.Size = New System.Drawing.Size(101, 23)
        Me.BtnPrnSlip.TabIndex = 30
        Me.BtnPrnSlip.Text = "PrintNormal - Slip"
        Me.BtnPrnSlip.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnCut)
        Me.GroupBox1.Controls.Add(Me.btnValidate)
        Me.GroupBox1.Controls.Add(Me.btnPrint)
        Me.GroupBox1.Location = New System.Drawing.Point(503, 104)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(297, 53)
        Me.GroupBox1.TabIndex = 31
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Receipt"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.BtnPrnSlip)
        Me.GroupBox2.Controls.Add(Me.BtnEndRemoval)
        Me.GroupBox2.Controls.Add(Me.BtnBgnRemoval)
        Me.GroupBox2.Controls.Add(Me.btnEndInsert)
        Me.GroupBox2.Controls.Add(Me.btnBgnInsert)
        Me.GroupBox2.Location = New System.Drawing.Point(503, 163)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(297, 77)
        Me.GroupBox2.TabIndex = 32
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Slip"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.btnSampBC)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.btnPrnBC)
        Me.GroupBox3.Controls.Add(Me.cmbBCTextPos)
        Me.GroupBox3.Controls.Add(Me.cmbBCAlign)
        Me.GroupBox3.Controls.Add(Me.txtBCWidth)
        Me.GroupBox3.Controls.Add(Me.txtBCHeight)
        Me.GroupBox3.Controls.Add(Me.txtBCData)
        Me.GroupBox3.Controls.Add(Me.cmbBCName)
        Me.GroupBox3.Location = New System.Drawing.Point(9, 346)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(791, 68)
        Me.GroupBox3.TabIndex = 33
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Barcodes"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(612, 26)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(68, 13)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Text Position"
        '
        'btnSampBC
        '
        Me.btnSampBC.Location = New System.Drawing.Point(9, 16)
        Me.btnSampBC.Name = "btnSampBC"
        Me.btnSampBC.Size = New System.Drawing.Size(125, 23)
        Me.btnSampBC.TabIndex = 11
        Me.btnSampBC.Text = "Print Sample Barcode"
        Me.btnSampBC.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(466, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 13)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Alignment"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(393, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Width"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(320, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Height"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(137, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Barcode Data"
        '
        'btnPrnBC
        '
        Me.btnPrnBC.Location = New System.Drawing.Point(689, 12)
        Me.btnPrnBC.Name = "btnPrnBC"
        Me.btnPrnBC.Size = New System.Drawing.Size(86, 23)
        Me.btnPrnBC.TabIndex = 6
        Me.btnPrnBC.Text = "Print Barcode"
        Me.btnPrnBC.UseVisualStyleBackColor = True
        '
        'cmbBCTextPos
        '
        Me.cmbBCTextPos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBCTextPos.FormattingEnabled = True
        Me.cmbBCTextPos.Location = New System.Drawing.Point(615, 41)
        Me.cmbBCTextPos.Name = "cmbBCTextPos"
        Me.cmbBCTextPos.Size = New System.Drawing.Size(160, 21)
        Me.cmbBCTextPos.TabIndex = 5
        '
        'cmbBCAlign
        '
        Me.cmbBCAlign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBCAlign.FormattingEnabled = True
        Me.cmbBCAlign.Location = New System.Drawing.Point(469, 41)
        Me.cmbBCAlign.Name = "cmbBCAlign"
        Me.cmbBCAlign.Size = New System.Drawing.Size(140, 21)
        Me.cmbBCAlign.TabIndex = 4
        '
        'txtBCWidth
        '
        Me.txtBCWidth.Location = New System.Drawing.Point(396, 41)
        Me.txtBCWidth.Name = "txtBCWidth"
        Me.txtBCWidth.Size = New System.Drawing.Size(67, 20)
        Me.txtBCWidth.TabIndex = 3
        '
        'txtBCHeight
        '
        Me.txtBCHeight.Location = New System.Drawing.Point(323, 41)
        Me.txtBCHeight.Name = "txtBCHeight"
        Me.txtBCHeight.Size = New System.Drawing.Size(67, 20)
        Me.txtBCHeight.TabIndex = 2
        '
        'txtBCData
        '
        Me.txtBCData.Location = New System.Drawing.Point(140, 41)
        Me.txtBCData.Name = "txtBCData"
        Me.txtBCData.Size = New System.Drawing.Size(177, 20)
        Me.txtBCData.TabIndex = 1
        '
        'cmbBCName
        '
        Me.cmbBCName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBCName.FormattingEnabled = True
        Me.cmbBCName.Location = New System.Drawing.Point(9, 41)
        Me.cmbBCName.Name = "cmbBCName"
        Me.cmbBCName.Size = New System.Drawing.Size(125, 21)
        Me.cmbBCName.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lblBMPNum)
        Me.GroupBox4.Controls.Add(Me.cmbBmpNum)
        Me.GroupBox4.Controls.Add(Me.btnPrnBmp)
        Me.GroupBox4.Controls.Add(Me.btnSetBmp)
        Me.GroupBox4.Controls.Add(Me.cmbBmpWidth)
        Me.GroupBox4.Controls.Add(Me.cmbBMPAlign)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.lblAlign)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.btnSelBitmap)
        Me.GroupBox4.Controls.Add(Me.txtBmpFile)
        Me.GroupBox4.Location = New System.Drawing.Point(9, 268)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(791, 63)
        Me.GroupBox4.TabIndex = 34
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Bitmaps"
        '
        'lblBMPNum
        '
        Me.lblBMPNum.AutoSize = True
        Me.lblBMPNum.Location = New System.Drawing.Point(612, 8)
        Me.lblBMPNum.Name = "lblBMPNum"
        Me.lblBMPNum.Size = New System.Drawing.Size(185, 13)
        Me.lblBMPNum.TabIndex = 12
        Me.lblBMPNum.Text = "Bitmap Number +vbCrLf + (SetBitmap)"
        '
        'cmbBmpNum
        '
        Me.cmbBmpNum.FormattingEnabled = True
        Me.cmbBmpNum.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", ""})
        Me.cmbBmpNum.Location = New System.Drawing.Point(615, 36)
        Me.cmbBmpNum.Name = "cmbBmpNum"
        Me.cmbBmpNum.Size = New System.Drawing.Size(82, 21)
        Me.cmbBmpNum.TabIndex = 11
        '
        'btnPrnBmp
        '
        Me.btnPrnBmp.Location = New System.Drawing.Point(710, 34)
        Me.btnPrnBmp.Name = "btnPrnBmp"
        Me.btnPrnBmp.Size = New System.Drawing.Size(75, 23)
        Me.btnPrnBmp.TabIndex = 10
        Me.btnPrnBmp.Text = "PrintBitmap"
        Me.btnPrnBmp.UseVisualStyleBackColor = True
        '
        'btnSetBmp
        '
        Me.btnSetBmp.Location = New System.Drawing.Point(710, 11)
        Me.btnSetBmp.Name = "btnSetBmp"
        Me.btnSetBmp.Size = New System.Drawing.Size(75, 23)
        Me.btnSetBmp.TabIndex = 9
        Me.btnSetBmp.Text = "SetBitmap"
        Me.btnSetBmp.UseVisualStyleBackColor = True
        '
        'cmbBmpWidth
        '
        Me.cmbBmpWidth.FormattingEnabled = True
        Me.cmbBmpWidth.Items.AddRange(New Object() {"PTR_BM_ASIS"})
        Me.cmbBmpWidth.Location = New System.Drawing.Point(518, 36)
        Me.cmbBmpWidth.Name = "cmbBmpWidth"
        Me.cmbBmpWidth.Size = New System.Drawing.Size(91, 21)
        Me.cmbBmpWidth.TabIndex = 8
        '
        'cmbBMPAlign
        '
        Me.cmbBMPAlign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBMPAlign.FormattingEnabled = True
        Me.cmbBMPAlign.Items.AddRange(New Object() {"PTR_BM_LEFT", "PTR_BM_CENTER", "PTR_BM_RIGHT"})
        Me.cmbBMPAlign.Location = New System.Drawing.Point(386, 36)
        Me.cmbBMPAlign.Name = "cmbBMPAlign"
        Me.cmbBMPAlign.Size = New System.Drawing.Size(126, 21)
        Me.cmbBMPAlign.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(515, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 13)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "Width"
        '
        'lblAlign
        '
        Me.lblAlign.AutoSize = True
        Me.lblAlign.Location = New System.Drawing.Point(383, 16)
        Me.lblAlign.Name = "lblAlign"
        Me.lblAlign.Size = New System.Drawing.Size(53, 13)
        Me.lblAlign.TabIndex = 4
        Me.lblAlign.Text = "Alignment"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(45, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(58, 13)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "Bitmap File"
        '
        'btnSelBitmap
        '
        Me.btnSelBitmap.Location = New System.Drawing.Point(6, 34)
        Me.btnSelBitmap.Name = "btnSelBitmap"
        Me.btnSelBitmap.Size = New System.Drawing.Size(36, 23)
        Me.btnSelBitmap.TabIndex = 1
        Me.btnSelBitmap.Text = "..."
        Me.btnSelBitmap.UseVisualStyleBackColor = True
        '
        'txtBmpFile
        '
        Me.txtBmpFile.Location = New System.Drawing.Point(48, 36)
        Me.txtBmpFile.Name = "txtBmpFile"
        Me.txtBmpFile.Size = New System.Drawing.Size(332, 20)
        Me.txtBmpFile.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.btnDlgChk)
        Me.GroupBox5.Controls.Add(Me.btnExtChk)
        Me.GroupBox5.Controls.Add(Me.btnIntChk)
        Me.GroupBox5.Location = New System.Drawing.Point(9, 96)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(114, 171)
        Me.GroupBox5.TabIndex = 35
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "CheckHealth"
        '
        'btnDlgChk
        '
        Me.btnDlgChk.Location = New System.Drawing.Point(20, 103)
        Me.btnDlgChk.Name = "btnDlgChk"
        Me.btnDlgChk.Size = New System.Drawing.Size(75, 23)
        Me.btnDlgChk.TabIndex = 2
        Me.btnDlgChk.Text = "Interactive"
        Me.btnDlgChk.UseVisualStyleBackColor = True
        '
        'btnExtChk
        '
        Me.btnExtChk.Location = New System.Drawing.Point(20, 61)
        Me.btnExtChk.Name = "btnExtChk"
        Me.btnExtChk.Size = New System.Drawing.Size(75, 23)
        Me.btnExtChk.TabIndex = 1
        Me.btnExtChk.Text = "External"
        Me.btnExtChk.UseVisualStyleBackColor = True
        '
        'btnIntChk
        '
        Me.btnIntChk.Location = New System.Drawing.Point(20, 19)
        Me.btnIntChk.Name = "btnIntChk"
        Me.btnIntChk.Size = New System.Drawing.Size(75, 23)
        Me.btnIntChk.TabIndex = 0
        Me.btnIntChk.Text = "Internal"
        Me.btnIntChk.UseVisualStyleBackColor = True
        '
        'btnDRC
        '
        Me.btnDRC.Location = New System.Drawing.Point(219, 35)
        Me.btnDRC.Name = "btnDRC"
        Me.btnDRC.Size = New System.Drawing.Size(125, 23)
        Me.btnDRC.TabIndex = 36
        Me.btnDRC.Text = "Disable/Release/Close"
        Me.btnDRC.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(381, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(81, 13)
        Me.Label12.TabIndex = 37
        Me.Label12.Text = "Service Version"
        '
        'txtSvcVersion
        '
        Me.txtSvcVersion.Enabled = False
        Me.txtSvcVersion.Location = New System.Drawing.Point(468, 4)
        Me.txtSvcVersion.Name = "txtSvcVersion"
        Me.txtSvcVersion.Size = New System.Drawing.Size(117, 20)
        Me.txtSvcVersion.TabIndex = 38
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(593, 7)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(78, 13)
        Me.Label13.TabIndex = 39
        Me.Label13.Text = "Control Version"
        '
        'txtCtlVersion
        '
        Me.txtCtlVersion.Enabled = False
        Me.txtCtlVersion.Location = New System.Drawing.Point(677, 4)
        Me.txtCtlVersion.Name = "txtCtlVersion"
        Me.txtCtlVersion.Size = New System.Drawing.Size(117, 20)
        Me.txtCtlVersion.TabIndex = 40
        '
        'grpCash
        '
        Me.grpCash.Controls.Add(Me.chkDrawerClose)
        Me.grpCash.Controls.Add(Me.btnOpenCD)
        Me.grpCash.Controls.Add(Me.btnDRCCD)
        Me.grpCash.Controls.Add(Me.btnOCECD)
        Me.grpCash.Location = New System.Drawing.Point(417, 432)
        Me.grpCash.Name = "grpCash"
        Me.grpCash.Size = New System.Drawing.Size(380, 56)
        Me.grpCash.TabIndex = 41
        Me.grpCash.TabStop = False
        Me.grpCash.Text = "CashDrawer"
        '
        'chkDrawerClose
        '
        Me.chkDrawerClose.AutoSize = True
        Me.chkDrawerClose.Location = New System.Drawing.Point(257, 8)
        Me.chkDrawerClose.Name = "chkDrawerClose"
        Me.chkDrawerClose.Size = New System.Drawing.Size(123, 17)
        Me.chkDrawerClose.TabIndex = 3
        Me.chkDrawerClose.Text = "WaitForDrawerClose"
        Me.chkDrawerClose.UseVisualStyleBackColor = True
        '
        'btnOpenCD
        '
        Me.btnOpenCD.Location = New System.Drawing.Point(284, 27)
        Me.btnOpenCD.Name = "btnOpenCD"
        Me.btnOpenCD.Size = New System.Drawing.Size(96, 23)
        Me.btnOpenCD.TabIndex = 2
        Me.btnOpenCD.Text = "Open Drawer"
        Me.btnOpenCD.UseVisualStyleBackColor = True
        '
        'btnDRCCD
        '
        Me.btnDRCCD.Location = New System.Drawing.Point(123, 16)
        Me.btnDRCCD.Name = "btnDRCCD"
        Me.btnDRCCD.Size = New System.Drawing.Size(128, 23)
        Me.btnDRCCD.TabIndex = 1
        Me.btnDRCCD.Text = "Disable/Release/Close"
        Me.btnDRCCD.UseVisualStyleBackColor = True
        '
        'btnOCECD
        '
        Me.btnOCECD.Location = New System.Drawing.Point(6, 16)
        Me.btnOCECD.Name = "btnOCECD"
        Me.btnOCECD.Size = New System.Drawing.Size(111, 23)
        Me.btnOCECD.TabIndex = 0
        Me.btnOCECD.Text = "Open/Claim/Enable"
        Me.btnOCECD.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(4, 1)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(816, 611)
        Me.TabControl1.TabIndex = 42
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btnClear)
        Me.TabPage1.Controls.Add(Me.txtCtlVersion)
        Me.TabPage1.Controls.Add(Me.grpCash)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.txtBoxStatus)
        Me.TabPage1.Controls.Add(Me.txtSvcVersion)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.btnDRC)
        Me.TabPage1.Controls.Add(Me.btnOCE)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.txtEsc)
        Me.TabPage1.Controls.Add(Me.cmbEsc)
        Me.TabPage1.Controls.Add(Me.btnInsertEsc)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.cmbPrinterName)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.txtBoxPrint)
        Me.TabPage1.Controls.Add(Me.cmbRotate)
        Me.TabPage1.Controls.Add(Me.cmbMapMode)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(808, 585)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Printer/Cash Drawer Test"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.grdPrnProps)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(808, 585)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Printer Properties"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'grdPrnProps
        '
        Me.grdPrnProps.Location = New System.Drawing.Point(15, 16)
        Me.grdPrnProps.Name = "grdPrnProps"
        Me.grdPrnProps.Size = New System.Drawing.Size(775, 548)
        Me.grdPrnProps.TabIndex = 0
        '
        'MainTestForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(822, 623)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "MainTestForm"
        Me.Text = "Printco OPOS Test App"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.grpCash.ResumeLayout(False)
        Me.grpCash.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbPrinterName As System.Windows.Forms.ComboBox
    Friend WithEvents btnOCE As System.Windows.Forms.Button
    Friend WithEvents txtBoxStatus As System.Windows.Forms.TextBox
    Friend WithEvents txtBoxPrint As System.Windows.Forms.TextBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents cmbMapMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnInsertEsc As System.Windows.Forms.Button
    Friend WithEvents cmbEsc As System.Windows.Forms.ComboBox
    Friend WithEvents txtEsc As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbRotate As System.Windows.Forms.ComboBox
    Friend WithEvents btnValidate As System.Windows.Forms.Button
    Friend WithEvents btnCut As System.Windows.Forms.Button
    Friend WithEvents btnBgnInsert As System.Windows.Forms.Button
    Friend WithEvents btnEndInsert As System.Windows.Forms.Button
    Friend WithEvents BtnEndRemoval As System.Windows.Forms.Button
    Friend WithEvents BtnBgnRemoval As System.Windows.Forms.Button
    Friend WithEvents BtnPrnSlip As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBCWidth As System.Windows.Forms.TextBox
    Friend WithEvents txtBCHeight As System.Windows.Forms.TextBox
    Friend WithEvents txtBCData As System.Windows.Forms.TextBox
    Friend WithEvents cmbBCName As System.Windows.Forms.ComboBox
    Friend WithEvents btnPrnBC As System.Windows.Forms.Button
    Friend WithEvents cmbBCTextPos As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBCAlign As System.Windows.Forms.ComboBox
    Friend WithEvents btnSampBC As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSelBitmap As System.Windows.Forms.Button
    Friend WithEvents txtBmpFile As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbBmpWidth As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBMPAlign As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblAlign As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDlgChk As System.Windows.Forms.Button
    Friend WithEvents btnExtChk As System.Windows.Forms.Button
    Friend WithEvents btnIntChk As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnDRC As System.Windows.Forms.Button
    Friend WithEvents btnPrnBmp As System.Windows.Forms.Button
    Friend WithEvents btnSetBmp As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtSvcVersion As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtCtlVersion As System.Windows.Forms.TextBox
    Friend WithEvents lblBMPNum As System.Windows.Forms.Label
    Friend WithEvents cmbBmpNum As System.Windows.Forms.ComboBox
    Friend WithEvents grpCash As System.Windows.Forms.GroupBox
    Friend WithEvents btnOCECD As System.Windows.Forms.Button
    Friend WithEvents btnDRCCD As System.Windows.Forms.Button
    Friend WithEvents btnOpenCD As System.Windows.Forms.Button
    Friend WithEvents chkDrawerClose As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents grdPrnProps As System.Windows.Forms.PropertyGrid

End Class
