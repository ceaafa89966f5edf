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

    Public Sub Dispose() Implements IDisposable.Dispose
        Console.SetOut(_console)
        Form.Dispose()
    End Sub
End Class
