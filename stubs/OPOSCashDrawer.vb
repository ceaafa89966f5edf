' Plain stand-in for the OPOS cash drawer control object and its drawer: what the drawer does is
' printed to standard output.
Namespace POS.Devices

    Public Class OPOSCashDrawer
        Inherits OPOSDevice

        Public ReadOnly Property DrawerOpened As Boolean

        Public Function OpenDrawer() As Integer
            If NotReady() Then Return ResultCode
            _DrawerOpened = True
            Console.WriteLine("[CashDrawer] Drawer opened")
            Return Done(OPOS_SUCCESS)
        End Function

        ''' <summary>
        ''' An open drawer is waited for beepTimeout ms, standing for the cashier pushing it shut.
        ''' </summary>
        Public Function WaitForDrawerClose(beepTimeout As Integer, beepFrequency As Integer, beepDuration As Integer, beepDelay As Integer) As Integer
            If NotReady() Then Return ResultCode
            If Math.Min(Math.Min(beepTimeout, beepFrequency), Math.Min(beepDuration, beepDelay)) < 0 Then Return Done(OPOS_E_ILLEGAL)
            If _DrawerOpened Then
                Threading.Thread.Sleep(beepTimeout)
                _DrawerOpened = False
                Console.WriteLine("[CashDrawer] Drawer closed")
            End If
            Return Done(OPOS_SUCCESS)
        End Function
    End Class

End Namespace
