Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs test bodies on one UI thread and answers the dialogs that the programs open, the way a
''' user would: each expected dialog gets the next answer in the queue, an unexpected one is
''' recorded and cancelled.
''' </summary>
Public Module Ui
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private ReadOnly Answers As New Queue(Of Func(Of Form, Boolean))
    Private ReadOnly Handled As New HashSet(Of Form)
    Private WithEvents Watch As System.Windows.Forms.Timer
    Private LetzterKlick As Date
    ''' <summary>The texts of the message boxes shown since the test began.</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>Dialogs that opened with no answer queued.</summary>
    Public ReadOnly Unexpected As New List(Of String)

    Sub New()
        Dim t As New Thread(AddressOf Loop_) With {.IsBackground = True}
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
    End Sub

    Private Sub Loop_()
        Watch = New System.Windows.Forms.Timer With {.Interval = 100}
        Watch.Start()
        For Each a As Action In Work.GetConsumingEnumerable()
            a()
        Next
    End Sub

    ''' <summary>Runs the body on the UI thread with empty answer and message lists.</summary>
    Public Sub Run(body As Action)
        Dim err As Exception = Nothing
        Using done As New ManualResetEventSlim()
            Work.Add(Sub()
                         Answers.Clear()
                         Messages.Clear()
                         Unexpected.Clear()
                         Try
                             body()
                             Assert.True(Unexpected.Count = 0, String.Join(vbLf, Unexpected))
                         Catch ex As Exception
                             err = ex
                         Finally
                             done.Set()
                         End Try
                     End Sub)
            done.Wait()
        End Using
        If err IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(err).Throw()
    End Sub

    ''' <summary>Lets the form process its messages for the given time.</summary>
    Public Sub Pump(Optional ms As Integer = 200)
        Dim until As Date = Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop While Now < until
    End Sub

    ''' <summary>A real mouse click (xdotool) at the point of the control, its centre by default.</summary>
    Public Sub Click(c As Control, Optional pt As Point? = Nothing, Optional toPt As Point? = Nothing, Optional count As Integer = 1)
        ' Two clicks closer than the double-click time would count as one double-click.
        Do While Now < LetzterKlick.AddMilliseconds(700)
            Pump(50)
        Loop
        LetzterKlick = Now
        Dim p As Point = c.PointToScreen(If(pt, New Point(c.Width \ 2, c.Height \ 2)))
        If toPt.HasValue Then
            Dim q As Point = c.PointToScreen(toPt.Value)
            Xdotool("mousemove --sync " & p.X & " " & p.Y & " mousedown 1 sleep 0.3 mousemove --sync " & q.X & " " & q.Y & " sleep 0.3 mouseup 1")
        Else
            Xdotool("mousemove --sync " & p.X & " " & p.Y & " click --repeat " & count & " --delay 80 1")
        End If
    End Sub

    ''' <summary>
    ''' Types real keys (xdotool) into the focused control: text, with keys in braces such as
    ''' {Return}, {Tab}, {F3} or {Down}.
    ''' </summary>
    Public Sub Keys(text As String)
        For Each part As String In System.Text.RegularExpressions.Regex.Split(text, "(\{[^}]+\})")
            If part = "" Then Continue For
            If part.StartsWith("{") Then
                Xdotool("key " & part.Trim("{"c, "}"c))
            Else
                Xdotool("type --delay 30 -- '" & part & "'")
            End If
        Next
    End Sub

    Private Sub Xdotool(args As String)
        Pump(100)
        Using x As Process = Process.Start(New ProcessStartInfo("sh", "-c ""xdotool " & args & """") With {.UseShellExecute = False})
            Do Until x.HasExited
                Pump(20)
            Loop
        End Using
        Pump(300)
    End Sub

    ''' <summary>The middle of a grid's cell on screen (no scrolling), near its left edge.</summary>
    Public Function Mitte(g As C1.Win.C1FlexGrid.C1FlexGrid, r As Integer, c As Integer) As Point
        Dim x As Integer = 0, y As Integer = 0
        For i As Integer = 0 To c - 1
            x += g.Cols(i).WidthDisplay
        Next
        For i As Integer = 0 To r - 1
            y += g.Rows(i).HeightDisplay
        Next
        Return New Point(x + Math.Min(g.Cols(c).WidthDisplay \ 2, 8), y + g.Rows(r).HeightDisplay \ 2)
    End Function

    ''' <summary>Chooses an item of a combo box with the mouse: its arrow, then the item in the list.</summary>
    Public Sub Choose(combo As ComboBox, item As String)
        Dim i As Integer = combo.Items.IndexOf(item)
        Assert.True(i >= 0 AndAlso i < combo.MaxDropDownItems, item & " not in the first items of the list")
        Click(combo, New Point(combo.Width - 8, combo.Height \ 2))
        Click(combo, New Point(20, combo.Height + combo.ItemHeight * i + combo.ItemHeight \ 2))
    End Sub

    ''' <summary>Queues the answer for the next dialog: it returns True once it has closed the form.</summary>

    Public Sub Expect(answer As Func(Of Form, Boolean))
        Answers.Enqueue(answer)
    End Sub

    ''' <summary>The next message box is answered with the button.</summary>
    Public Sub Reply(result As DialogResult)
        Expect(Function(f)
                   f.DialogResult = result
                   Return True
               End Function)
    End Sub

    ''' <summary>
    ''' The next dialog of the given type is handled by the action (once the dialog runs, so that it
    ''' may open dialogs of its own), then closed with the result unless it closed itself.
    ''' </summary>
    Public Sub ExpectForm(Of T As Form)(act As Action(Of T), Optional result As DialogResult = DialogResult.OK)
        Expect(Function(f)
                   If Not TypeOf f Is T Then Return False
                   f.BeginInvoke(New MethodInvoker(Sub()
                                                       Try
                                                           act(DirectCast(f, T))
                                                       Catch ex As Exception
                                                           Unexpected.Add(f.GetType().Name & ": " & ex.ToString())
                                                       End Try
                                                       If f.Visible Then f.DialogResult = result
                                                   End Sub))

                   Return True
               End Function)
    End Sub

    ''' <summary>The common dialog (folder, colour, font, print ...) that a dialog form stands for.</summary>
    Public Function Owner(f As Form) As CommonDialog
        Dim fi As FieldInfo = f.GetType().GetField("owner", BindingFlags.Instance Or BindingFlags.NonPublic)
        Return If(fi Is Nothing, Nothing, TryCast(fi.GetValue(f), CommonDialog))
    End Function

    ''' <summary>The next folder dialog returns the path.</summary>
    Public Sub PickFolder(path As String)
        Expect(Function(f)
                   Dim d As FolderBrowserDialog = TryCast(Owner(f), FolderBrowserDialog)
                   If d Is Nothing Then Return False
                   d.SelectedPath = path
                   f.DialogResult = DialogResult.OK
                   Return True
               End Function)
    End Sub

    ''' <summary>The next open or save dialog gets the file name typed and its button clicked.</summary>
    Public Sub PickFile(path As String)
        Expect(Function(f)
                   Dim d As FileDialog = TryCast(Owner(f), FileDialog)
                   If d Is Nothing Then Return False
                   Dim field As Func(Of String, Control) = Function(n) DirectCast(GetType(FileDialog).GetField(n, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(d), Control)
                   field("fileNameComboBox").Text = path
                   DirectCast(field("openSaveButton"), Button).PerformClick()
                   Return True
               End Function)
    End Sub

    ''' <summary>The next common dialog is set up by the action and closed with OK.</summary>
    Public Sub Confirm(Of T As CommonDialog)(Optional act As Action(Of T) = Nothing)
        Expect(Function(f)
                   Dim d As T = TryCast(Owner(f), T)
                   If d Is Nothing Then Return False
                   If act IsNot Nothing Then act(d)
                   f.DialogResult = DialogResult.OK
                   Return True
               End Function)
    End Sub

    Private Sub Watch_Tick(sender As Object, e As EventArgs) Handles Watch.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Modal OrElse Not f.Visible OrElse Handled.Contains(f) Then Continue For
            Handled.Add(f)
            ' A dialog form shown again (a default instance) is a new dialog.
            AddHandler f.VisibleChanged, Sub() If Not f.Visible Then Handled.Remove(f)
            Dim text As String = TextOf(f)
            If text IsNot Nothing Then Messages.Add(text)
            If Answers.Count = 0 OrElse Not Answers.Dequeue()(f) Then

                Unexpected.Add(f.GetType().Name & ": " & If(text, f.Text))
                f.DialogResult = DialogResult.Cancel
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs the action and returns the text of the PDF that the printer stand-in (cups-pdf) writes
    ''' for it into ~/PDF of the user as the system knows him; Nothing when none comes in 30 s.
    ''' </summary>
    Public Function Printed(action As Action) As String
        Dim dir As String = Path.Combine(Shell("getent passwd $(id -u) | cut -d: -f6").Trim(), "PDF")
        If Directory.Exists(dir) Then Directory.Delete(dir, True)
        action()
        Dim until As Date = Now.AddSeconds(30)
        Dim groesse As Long = -1
        Do While Now < until
            Pump(300)
            Dim pdf As String = If(Directory.Exists(dir), Directory.GetFiles(dir, "*.pdf").FirstOrDefault(), Nothing)
            If pdf Is Nothing OrElse Shell("lpstat -o").Trim() <> "" Then Continue Do
            ' The file is read once cups-pdf has finished writing it.
            If New FileInfo(pdf).Length = groesse Then Return Shell("pdftotext -layout '" & pdf & "' -")
            groesse = New FileInfo(pdf).Length
        Loop
        Return Nothing
    End Function

    ''' <summary>The output of a shell command.</summary>
    Public Function Shell(command As String) As String
        Dim psi As New ProcessStartInfo("sh", "-c """ & command.Replace("""", "\""") & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p As Process = Process.Start(psi)
            Dim output As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return output
        End Using
    End Function

    ''' <summary>
    ''' Runs a backup (the menu item) into a new folder, answering its dialogs, and returns the
    ''' weekday folder that it made there.
    ''' </summary>
    Public Function Sichern(menu As ToolStripMenuItem) As String
        Dim ziel As String = Path.Combine(Path.GetTempPath(), "sicherung-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(ziel)
        PickFolder(ziel)
        Reply(DialogResult.OK)
        Reply(DialogResult.OK)
        menu.PerformClick()
        Dim tag As String = Directory.GetDirectories(ziel).Single()
        Assert.Contains(Path.GetFileName(tag), {"Montag", "Dienstag", "Mittwoch", "Donnerstag", "Freitag", "Samstag", "Sonntag"})
        Return tag
    End Function

    ''' <summary>Clicks the print button of a print preview.</summary>

    Public Sub PrintFromPreview(d As PrintPreviewDialog)
        Dim bar As ToolBar = d.Controls.OfType(Of ToolBar)().First()
        GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(bar, {New ToolBarButtonClickEventArgs(bar.Buttons(0))})
    End Sub

    ''' <summary>The text of a message box, Nothing for other forms.</summary>

    Private Function TextOf(f As Form) As String
        Dim fi As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        Return If(fi Is Nothing, Nothing, CStr(fi.GetValue(f)))
    End Function

End Module
