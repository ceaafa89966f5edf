' Plain stand-in for the OPOS POS printer control object and its printer: a receipt and a slip
' station, no journal. What it prints goes to standard output a line at a time, station first.
Namespace POS.Devices

    Public Class OPOSPOSPrinter
        Inherits OPOSDevice

        Private Shared ReadOnly Symbologies As New Dictionary(Of Integer, String) From {
            {PTR_BCS_UPCA, "UPCA"}, {PTR_BCS_UPCE, "UPCE"}, {PTR_BCS_JAN8, "JAN8"}, {PTR_BCS_JAN13, "JAN13"},
            {PTR_BCS_TF, "TF"}, {PTR_BCS_ITF, "ITF"}, {PTR_BCS_Codabar, "Codabar"}, {PTR_BCS_Code39, "Code39"},
            {PTR_BCS_Code93, "Code93"}, {PTR_BCS_Code128, "Code128"}, {PTR_BCS_PDF417, "PDF417"},
            {PTR_BCS_MAXICODE, "MAXICODE"}, {PTR_BCS_DATAMATRIX, "DATAMATRIX"}, {PTR_BCS_QRCODE, "QRCODE"},
            {PTR_BCS_UQRCODE, "UQRCODE"}, {PTR_BCS_AZTEC, "AZTEC"}, {PTR_BCS_UPDF417, "UPDF417"}}
        ' MapMode 1 to 4: dots, twips, English and metric.
        Private Shared ReadOnly Units As String() = {"dots", "twips", "0.001 in", "0.01 mm"}

        Private _mapMode As Integer = 1
        Private ReadOnly _rotations As New Dictionary(Of Integer, String)
        Private ReadOnly _bitmaps As New Dictionary(Of Integer, String)
        Private _inserting As Boolean
        Private _removing As Boolean
        Private _formInserted As Boolean
        Private _asyncMode As Boolean
        Private _pending As Integer

        Public Event StatusUpdateEvent(Data As Integer)
        Public Event ErrorEvent(ResultCode As Integer, ResultCodeExtended As Integer, ErrorLocus As Integer, ByRef ErrorResponse As Integer)
        Public Event OutputCompleteEvent(OutputID As Integer)

        Public ReadOnly Property CheckHealthText As String
        Public ReadOnly Property OutputID As Integer

        Public Overrides ReadOnly Property State As Integer
            Get
                Return If(_pending > 0, OPOS_S_BUSY, MyBase.State)
            End Get
        End Property

        Public Property AsyncMode As Boolean
            Get
                Return _asyncMode
            End Get
            Set(value As Boolean)
                If Done(If(State = OPOS_S_CLOSED, OPOS_E_CLOSED, OPOS_SUCCESS)) = OPOS_SUCCESS Then _asyncMode = value
            End Set
        End Property

        Public Property MapMode As Integer
            Get
                Return _mapMode
            End Get
            Set(value As Integer)
                If State = OPOS_S_CLOSED Then
                    Done(OPOS_E_CLOSED)
                ElseIf value < 1 OrElse value > 4 Then
                    Done(OPOS_E_ILLEGAL)
                Else
                    _mapMode = value
                    Done(OPOS_SUCCESS)
                End If
            End Set
        End Property

        Private ReadOnly Property Unit As String
            Get
                Return Units(_mapMode - 1)
            End Get
        End Property

        Public Overrides Function Open(name As String) As Integer
            If MyBase.Open(name) = OPOS_SUCCESS Then
                _mapMode = 1
                _asyncMode = False
                _OutputID = 0
            End If
            Return ResultCode
        End Function

        Public Function PrintNormal(station As Integer, data As String) As Integer
            If Refused(station) Then Return ResultCode
            ' A line ends at LF; the text after the last one, if any, is printed too.
            Dim lines As New List(Of String)(data.Replace(vbCrLf, vbLf).Split(ChrW(10)))
            If lines.Count > 1 AndAlso lines.Last() = "" Then lines.RemoveAt(lines.Count - 1)
            ' Only ESC|nB with a stored bitmap is acted on; every other escape sequence is printed
            ' as text with ESC spelled out, where a real POS printer service carries the sequence
            ' out.
            Return Output(station, lines.Select(Function(line) Regex.Replace(line, ChrW(27) & "\|([0-9]{1,2})B", AddressOf StoredBitmap)).ToArray())
        End Function

        Private Function StoredBitmap(escape As Match) As String
            Dim line As String = Nothing
            Return If(_bitmaps.TryGetValue(CInt(escape.Groups(1).Value), line), line, escape.Value)
        End Function

        Public Function ValidateData(station As Integer, data As String) As Integer
            If Refused(station) Then Return ResultCode
            Dim escapes As Integer = data.Count(Function(c) c = ChrW(27))
            ' Checks only that each ESC opens a well-formed ESC| sequence, not whether the printer
            ' supports that sequence, which a real ValidateData also decides.
            If Regex.Matches(data, ChrW(27) & "\|!?[0-9]*[a-z]*[A-Z]").Count <> escapes Then Return Done(OPOS_E_ILLEGAL)
            Return Done(OPOS_SUCCESS)
        End Function

        Public Function CutPaper(percentage As Integer) As Integer
            If NotReady() Then Return ResultCode
            If percentage < 1 OrElse percentage > 100 Then Return Done(OPOS_E_ILLEGAL)
            Return Output(PTR_S_RECEIPT, $"Cut {percentage}%")
        End Function

        ''' <summary>
        ''' Records and prints the rotation only: later output comes out unrotated, and data sent
        ''' under a 90-degree rotation is not held back until PTR_RP_NORMAL, as a real service holds
        ''' it.
        ''' </summary>
        Public Function RotatePrint(station As Integer, rotation As Integer) As Integer
            If Refused(station) Then Return ResultCode
            Dim name As String
            Select Case rotation
                Case PTR_RP_NORMAL : name = "normal"
                Case PTR_RP_RIGHT90 : name = "right 90"
                Case PTR_RP_LEFT90 : name = "left 90"
                Case PTR_RP_ROTATE180 : name = "180"
                Case Else : Return Done(OPOS_E_ILLEGAL)
            End Select
            Dim before As String = Nothing
            If Not _rotations.TryGetValue(station, before) Then before = "normal"
            _rotations(station) = name
            Print(station, $"Rotation {name} (was {before})")
            Return Done(OPOS_SUCCESS)
        End Function

        Public Function CheckHealth(level As Integer) As Integer
            If NotReady() Then Return ResultCode
            ' Every level in range succeeds with a fixed text, whatever a real device would
            ' report.
            If level < 1 OrElse level > 3 Then Return Done(OPOS_E_ILLEGAL)
            Dim name As String = {"Internal", "External", "Interactive"}(level - 1)
            If level > 1 Then Print(PTR_S_RECEIPT, $"{name} CheckHealth test line")
            _CheckHealthText = $"{name} HCheck: Successful"
            Return Done(OPOS_SUCCESS)
        End Function

        Public Function BeginInsertion(timeout As Integer) As Integer
            Return Begin(timeout, _inserting)
        End Function

        Public Function EndInsertion() As Integer
            Return Finish(_inserting, True)
        End Function

        Public Function BeginRemoval(timeout As Integer) As Integer
            Return Begin(timeout, _removing)
        End Function

        Public Function EndRemoval() As Integer
            Return Finish(_removing, False)
        End Function

        ''' <summary>
        ''' The timeout is only range-checked and the call succeeds at once, where a real
        ''' BeginInsertion or BeginRemoval waits for the form and can return OPOS_E_TIMEOUT.
        ''' </summary>
        Private Function Begin(timeout As Integer, ByRef waiting As Boolean) As Integer
            If NotReady() Then Return ResultCode
            If timeout < -1 Then Return Done(OPOS_E_ILLEGAL)
            waiting = True
            Return Done(OPOS_SUCCESS)
        End Function

        ''' <summary>
        ''' Ends an insertion or removal that was begun. There is no paper sensor: the form is in
        ''' after an insertion and out after a removal.
        ''' </summary>
        Private Function Finish(ByRef waiting As Boolean, inserted As Boolean) As Integer
            If NotReady() Then Return ResultCode
            If Not waiting Then Return Done(OPOS_E_ILLEGAL)
            waiting = False
            _formInserted = inserted
            Post(Sub() RaiseEvent StatusUpdateEvent(If(inserted, PTR_SUE_SLP_PAPEROK, PTR_SUE_SLP_EMPTY)))
            Return Done(OPOS_SUCCESS)
        End Function

        Public Function PrintBarCode(station As Integer, data As String, symbology As Integer, height As Integer, width As Integer, alignment As Integer, textPosition As Integer) As Integer
            If Refused(station) Then Return ResultCode
            Dim textAt As Integer = PTR_BC_TEXT_NONE - textPosition
            If Not Symbologies.ContainsKey(symbology) OrElse height <= 0 OrElse width <= 0 OrElse alignment < PTR_BC_RIGHT _
                OrElse textAt < 0 OrElse textAt > 2 OrElse String.IsNullOrEmpty(data) OrElse Not FitsSymbology(data, symbology) Then
                Return Done(OPOS_E_ILLEGAL)
            End If
            Dim text As String = {"none", "above", "below"}(textAt)
            Return Output(station, $"Barcode {Symbologies(symbology)} {data}, height {height} {Unit}, width {width} {Unit}, " &
                                   $"alignment {Place(alignment)}, text {text}")
        End Function

        ''' <summary>
        ''' The digit rules of the numeric symbologies; the others take any text.
        ''' </summary>
        Private Shared Function FitsSymbology(data As String, symbology As Integer) As Boolean
            ' Only the numeric symbologies are checked here; a real service also rejects data that
            ' the other symbologies cannot encode.
            Dim digits As Boolean = Not data Like "*[!0-9]*"
            Dim n As Integer = data.Length
            Select Case symbology
                Case PTR_BCS_UPCA : Return digits AndAlso (n = 11 OrElse n = 12)
                Case PTR_BCS_UPCE : Return digits AndAlso (n >= 6 AndAlso n <= 8 OrElse n = 11 OrElse n = 12)
                Case PTR_BCS_JAN8 : Return digits AndAlso (n = 7 OrElse n = 8)
                Case PTR_BCS_JAN13 : Return digits AndAlso (n = 12 OrElse n = 13)
                Case PTR_BCS_TF : Return digits
                Case PTR_BCS_ITF : Return digits AndAlso n Mod 2 = 0
            End Select
            Return True
        End Function

        Public Function PrintBitmap(station As Integer, fileName As String, width As Integer, alignment As Integer) As Integer
            Dim line As String = BitmapLine(station, fileName, width, alignment)
            If line Is Nothing Then Return ResultCode
            Return Output(station, line)
        End Function

        ''' <summary>
        ''' Stores a bitmap that PrintNormal prints where its data holds ESC|nB.
        ''' </summary>
        Public Function SetBitmap(bitmapNumber As Integer, station As Integer, fileName As String, width As Integer, alignment As Integer) As Integer
            ' An empty fileName fails here as OPOS_E_NOEXIST, while in a real service it unsets
            ' that bitmap number.
            Dim line As String = BitmapLine(station, fileName, width, alignment)
            If line Is Nothing Then Return ResultCode
            If bitmapNumber < 1 OrElse bitmapNumber > 20 Then Return Done(OPOS_E_ILLEGAL)
            _bitmaps(bitmapNumber) = line
            Return ResultCode
        End Function

        ''' <summary>
        ''' The line that prints a bitmap, or Nothing with the reason in ResultCode.
        ''' </summary>
        Private Function BitmapLine(station As Integer, fileName As String, width As Integer, alignment As Integer) As String
            If Refused(station) Then Return Nothing
            If (width <> PTR_BM_ASIS AndAlso width <= 0) OrElse alignment < PTR_BM_RIGHT Then Done(OPOS_E_ILLEGAL) : Return Nothing
            If Not IO.File.Exists(fileName) Then Done(OPOS_E_NOEXIST) : Return Nothing
            ' The image is read only for its size and never measured against the station's line
            ' width, so the OPOS_EPTR_TOOBIG a real service can return never arises.
            Dim size As Size
            Try
                Using picture As Image = Image.FromFile(fileName)
                    size = picture.Size
                End Using
            Catch ex As Exception
                Done(OPOS_E_EXTENDED, OPOS_EPTR_BADFORMAT) : Return Nothing
            End Try
            Dim shown As String = If(width = PTR_BM_ASIS, "as is", $"{width} {Unit}")
            Done(OPOS_SUCCESS)
            Return $"Bitmap {fileName} {size.Width}x{size.Height} px, width {shown}, alignment {Place(alignment)}"
        End Function

        ''' <summary>
        ''' Names PTR_BC_LEFT/CENTER/RIGHT (the same values as PTR_BM_*), else a position in MapMode units.
        ''' </summary>
        Private Function Place(alignment As Integer) As String
            If alignment < 0 Then Return {"left", "center", "right"}(-alignment - 1)
            Return $"{alignment} {Unit}"
        End Function

        ''' <summary>
        ''' True, with the reason in ResultCode, unless the device is ready and the station is the
        ''' receipt or the slip.
        ''' </summary>
        Private Function Refused(station As Integer) As Boolean
            If NotReady() Then Return True
            If station <> PTR_S_RECEIPT AndAlso station <> PTR_S_SLIP Then Return Done(OPOS_E_ILLEGAL) <> 0
            Return False
        End Function

        ''' <summary>
        ''' Prints the lines now, or in AsyncMode after the call has returned, under a new OutputID;
        ''' then a slip with no form inserted raises ErrorEvent and the output is dropped, whatever
        ''' the response.
        ''' </summary>
        Private Function Output(station As Integer, ParamArray lines As String()) As Integer
            If Not _asyncMode Then Return Deliver(station, lines)
            _OutputID += 1
            Dim id As Integer = _OutputID
            _pending += 1
            Post(Sub()
                     _pending -= 1
                     If Deliver(station, lines) = OPOS_SUCCESS Then
                         RaiseEvent OutputCompleteEvent(id)
                     Else
                         ' The handler's ErrorResponse is never read back, so OPOS_ER_RETRY does
                         ' not retry the output as it does in a real service.
                         Dim response As Integer = OPOS_ER_CLEAR
                         RaiseEvent ErrorEvent(ResultCode, ResultCodeExtended, 1, response)
                     End If
                 End Sub)
            Return Done(OPOS_SUCCESS)
        End Function

        ''' <summary>
        ''' Prints the lines, unless they are for the slip and no form is inserted.
        ''' </summary>
        Private Function Deliver(station As Integer, lines As String()) As Integer
            If station = PTR_S_SLIP AndAlso Not _formInserted Then Return Done(OPOS_E_EXTENDED, OPOS_EPTR_SLP_EMPTY)
            Array.ForEach(lines, Sub(line) Print(station, line))
            Return Done(OPOS_SUCCESS)
        End Function

        ''' <summary>
        ''' Runs the work after the call has returned, on the caller's thread where it has a
        ''' SynchronizationContext.
        ''' </summary>
        Private Shared Sub Post(work As Action)
            Dim context As SynchronizationContext = If(SynchronizationContext.Current, New SynchronizationContext())
            context.Post(Sub(state) work(), Nothing)
        End Sub

        Private Sub Print(station As Integer, text As String)
            Console.WriteLine($"[{If(station = PTR_S_SLIP, "Slip", "Receipt")}] {text.Replace(ChrW(27), "ESC")}")
        End Sub
    End Class

End Namespace
