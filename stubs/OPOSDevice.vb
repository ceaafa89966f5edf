' Plain stand-in for what the OPOS printer and cash drawer control objects share: open, claim,
' enable, and the result of the last call. No device stands behind it.
Namespace POS.Devices

    Public MustInherit Class OPOSDevice
        Private _open As Boolean
        Private _claimed As Boolean
        Private _enabled As Boolean

        Public ReadOnly Property ResultCode As Integer
        Public ReadOnly Property ResultCodeExtended As Integer
        Public ReadOnly Property ServiceObjectVersion As Integer = 1014000
        Public ReadOnly Property ControlObjectVersion As Integer = 1014000

        Public Overridable ReadOnly Property State As Integer
            Get
                Return If(_open, OPOS_S_IDLE, OPOS_S_CLOSED)
            End Get
        End Property

        Public Property DeviceEnabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                If Not _open Then
                    Done(OPOS_E_CLOSED)
                ElseIf Not _claimed Then
                    Done(OPOS_E_NOTCLAIMED)
                Else
                    _enabled = value
                    Done(OPOS_SUCCESS)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Leaves the result of a call in ResultCode and ResultCodeExtended and returns it.
        ''' </summary>
        Protected Function Done(code As Integer, Optional extended As Integer = 0) As Integer
            _ResultCode = code
            _ResultCodeExtended = extended
            Return code
        End Function

        ''' <summary>
        ''' True, with the reason in ResultCode, unless the device is open, claimed and enabled.
        ''' </summary>
        Protected Function NotReady() As Boolean
            If Not _open Then Return Done(OPOS_E_CLOSED) <> 0
            If Not _claimed Then Return Done(OPOS_E_NOTCLAIMED) <> 0
            If Not _enabled Then Return Done(OPOS_E_DISABLED) <> 0
            Return Done(OPOS_SUCCESS) <> 0
        End Function

        Public Overridable Function Open(name As String) As Integer
            If String.IsNullOrEmpty(name) Then Return Done(OPOS_E_NOEXIST)
            If _open Then Return Done(OPOS_E_ILLEGAL)
            _open = True
            Return Done(OPOS_SUCCESS)
        End Function

        Public Function ClaimDevice(timeout As Integer) As Integer
            If Not _open Then Return Done(OPOS_E_CLOSED)
            If timeout < -1 Then Return Done(OPOS_E_ILLEGAL)
            _claimed = True
            Return Done(OPOS_SUCCESS)
        End Function

        Public Function ReleaseDevice() As Integer
            If Not _open Then Return Done(OPOS_E_CLOSED)
            If Not _claimed Then Return Done(OPOS_E_ILLEGAL)
            _enabled = False
            _claimed = False
            Return Done(OPOS_SUCCESS)
        End Function

        Public Function Close() As Integer
            If Not _open Then Return Done(OPOS_E_CLOSED)
            _enabled = False
            _claimed = False
            _open = False
            Return Done(OPOS_SUCCESS)
        End Function
    End Class

End Namespace
