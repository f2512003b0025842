Imports KochRezepte
Imports Tests.RezeptVerwaltungTests

''' <summary>
''' Jobs that end the program with End, which would end the test run as well: each runs in a test
''' process of its own (the runner, started by ImProzess, with the trait Kind=Prozess that the
''' normal run leaves out), and the test that started it checks what it left.
''' </summary>
Public Class ProzessTests

    ''' <summary>Runs the test method of this class in a runner process of its own; its exit code.</summary>
    Friend Shared Function ImProzess(methode As String, sicherung As String) As Integer
        Dim ordner As String = Path.GetDirectoryName(GetType(ProzessTests).Assembly.Location)
        Dim start As New ProcessStartInfo("mono", """" & Path.Combine(ordner, "xunit.console.exe") & """ """ & GetType(ProzessTests).Assembly.Location &
                                          """ -noappdomain -noshadow -trait Kind=Prozess -method Tests.ProzessTests." & methode) With {.UseShellExecute = False}
        start.EnvironmentVariables("SICHERUNG") = sicherung
        Using p As Process = Process.Start(start)
            Do Until p.HasExited
                Pump(100)
            Loop
            Return p.ExitCode
        End Using
    End Function

    <Fact, Trait("Kind", "Prozess")>
    Public Sub Wiederherstellen()
        Run(Sub()
                Oeffne("Test.dat")
                Dim f As frmKochrezepte = Starten()
                Reply(DialogResult.OK)
                PickFolder(Environment.GetEnvironmentVariable("SICHERUNG"))
                Reply(DialogResult.OK)
                Reply(DialogResult.Yes)
                Reply(DialogResult.OK)
                f.mnuWiederherst.PerformClick()
            End Sub)
    End Sub

    <Fact, Trait("Kind", "Prozess")>
    Public Sub NeueDatenbank()
        Run(Sub()
                Dim f As frmKochrezepte = Starten()
                Reply(DialogResult.OK)
                f.mnuNewDB.PerformClick()
            End Sub)
    End Sub

End Class
