''' <summary>
''' The start: opens formView through its own Show(top) and runs until that window closes.
''' </summary>
Module Program

    <STAThread()> _
    Public Sub Main()
        Dim form As New formView
        form.Show("")
        Application.Run(form)
    End Sub
End Module
