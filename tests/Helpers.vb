Imports System.Drawing
Imports System.Windows.Forms

Module Helpers
    ''' <summary>Opens the form as the program does; Load runs on Show.</summary>
    Function OpenForm() As NamensKartenDruck
        Dim form As New NamensKartenDruck()
        form.Show()
        Application.DoEvents()
        Return form
    End Function
End Module
