''' <summary>
''' One barcode symbology in cmbBCName: the name it shows and the PTR_BCS_* value it stands for.
''' </summary>
Public Class BCItemData
    Public Property BarcodeStr As String
    Public Property BarcodeVal As Integer

    Public Overrides Function ToString() As String
        Return BarcodeStr
    End Function
End Class
