' Plain stand-in for the OPOS control objects' constants, with the values OPOS gives them.
Namespace POS.Devices

    Public Enum OPOSConstants
        OPOS_SUCCESS = 0

        OPOS_S_CLOSED = 1
        OPOS_S_IDLE = 2
        ''' <summary>
        ''' OPOS also defines OPOS_S_ERROR = 4, which this stub leaves out, so no state here can
        ''' report an error.
        ''' </summary>
        OPOS_S_BUSY = 3

        OPOS_E_CLOSED = 101
        OPOS_E_CLAIMED = 102
        OPOS_E_NOTCLAIMED = 103
        OPOS_E_NOSERVICE = 104
        OPOS_E_DISABLED = 105
        OPOS_E_ILLEGAL = 106
        OPOS_E_NOHARDWARE = 107
        OPOS_E_OFFLINE = 108
        OPOS_E_NOEXIST = 109
        OPOS_E_EXISTS = 110
        OPOS_E_FAILURE = 111
        OPOS_E_TIMEOUT = 112
        OPOS_E_BUSY = 113
        OPOS_E_EXTENDED = 114
        OPOS_E_DEPRECATED = 115

        OPOS_EFIRMWARE_BAD_FILE = 201

        OPOS_ER_CLEAR = 12
    End Enum

    Public Enum OPOSPOSPrinterConstants
        PTR_S_JOURNAL = 1
        PTR_S_RECEIPT = 2
        PTR_S_SLIP = 4

        PTR_RP_NORMAL = 1
        PTR_RP_RIGHT90 = 257
        PTR_RP_LEFT90 = 258
        PTR_RP_ROTATE180 = 259

        PTR_BCS_UPCA = 101
        PTR_BCS_UPCE = 102
        PTR_BCS_JAN8 = 103
        PTR_BCS_JAN13 = 104
        PTR_BCS_TF = 105
        PTR_BCS_ITF = 106
        PTR_BCS_Codabar = 107
        PTR_BCS_Code39 = 108
        PTR_BCS_Code93 = 109
        PTR_BCS_Code128 = 110
        PTR_BCS_PDF417 = 201
        PTR_BCS_MAXICODE = 202
        PTR_BCS_DATAMATRIX = 203
        PTR_BCS_QRCODE = 204
        PTR_BCS_UQRCODE = 205
        PTR_BCS_AZTEC = 206
        PTR_BCS_UPDF417 = 207

        PTR_BC_LEFT = -1
        PTR_BC_CENTER = -2
        PTR_BC_RIGHT = -3

        PTR_BC_TEXT_NONE = -11
        PTR_BC_TEXT_ABOVE = -12
        PTR_BC_TEXT_BELOW = -13

        PTR_BM_ASIS = -11
        PTR_BM_LEFT = -1
        PTR_BM_CENTER = -2
        PTR_BM_RIGHT = -3

        OPOS_EPTR_COVER_OPEN = 201
        OPOS_EPTR_REC_EMPTY = 203
        OPOS_EPTR_SLP_EMPTY = 204
        OPOS_EPTR_BADFORMAT = 207

        PTR_SUE_SLP_EMPTY = 27
        PTR_SUE_SLP_PAPEROK = 29
    End Enum

End Namespace
