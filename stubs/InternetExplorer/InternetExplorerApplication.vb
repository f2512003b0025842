' Stand-in for InternetExplorer.Application, the browser that Rezept-Verwaltung drives through
' COM to show a recipe's internet source. This machine has no browser: it prints the address it
' was sent to.
<Runtime.InteropServices.ProgId("InternetExplorer.Application")>
Public Class InternetExplorerApplication

    Public Property Visible As Boolean

    Public Sub Navigate2(ByVal url As Object)
        Console.WriteLine("InternetExplorer.Application: " & CStr(url))
    End Sub

End Class
