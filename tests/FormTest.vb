' The form runs as the program shows it; what the printer stand-in prints is read from standard output.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public MustInherit Class FormTest
    Implements IDisposable

    Protected ReadOnly Form As New DordaRio.MainTestForm
    Private ReadOnly _printed As New IO.StringWriter
    Private ReadOnly _console As IO.TextWriter = Console.Out

    Protected Sub New()
        Console.SetOut(_printed)
        Form.Show()
        Application.DoEvents()
    End Sub

    Protected ReadOnly Property Printed As String
        Get
            Return _printed.ToString()
        End Get
    End Property

    Protected ReadOnly Property Status As String
        Get
            Return Form.txtBoxStatus.Text
        End Get
    End Property

    Protected Sub Click(ParamArray buttons As Button())
        For Each button As Button In buttons
            button.PerformClick()
            Application.DoEvents()
        Next
    End Sub

    Protected Sub OpenPrinter()
        Click(Form.btnOCE)
        Form.txtBoxStatus.Clear()
    End Sub

    ''' <summary>
    ''' Sets a printer property on the Printer Properties tab, as its grid does.
    ''' </summary>
    Protected Sub SetInGrid(name As String, value As Object)
        Form.TabControl1.SelectedTab = Form.TabPage2
        Application.DoEvents()
        Dim item As GridItem = Form.grdPrnProps.SelectedGridItem.Parent.GridItems.Cast(Of GridItem).First(Function(row) row.Label = name)
        item.PropertyDescriptor.SetValue(Form.grdPrnProps.SelectedObject, value)
        Form.TabControl1.SelectedTab = Form.TabPage1
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Console.SetOut(_console)
        Form.Dispose()
    End Sub
End Class
