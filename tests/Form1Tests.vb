''' <summary>
''' Tests an involute-point calculator form, both as a separate program and in-process. One test
''' starts the executable under mono and polls xwininfo until a window with the expected title
''' exists. The other tests build the form through Computed, which fills modulo, angolo and diametro
''' and clicks calcola, then read the dati text box. A click that opens a modal dialog blocks
''' PerformClick, so a timer started before the click finds that dialog in Application.OpenForms and
''' closes or drives it from inside the dialog's message loop.
''' </summary>
Public Class Form1Tests

    <Fact>
    Public Sub StartOpensTheMainWindow()
        Dim exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "WindowsApplication1.exe")
        Dim app = Process.Start(New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False})
        Try
            Dim found = False
            ' 40 polls of 500 ms give the window about 20 seconds to appear.
            For i = 1 To 40
                Threading.Thread.Sleep(500)
                Assert.False(app.HasExited, "the program ended")
                Dim look = Process.Start(New ProcessStartInfo("xwininfo", "-name ""Calcola i punti dell'evolvente""") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
                look.WaitForExit()
                ' An exit code of 0 from xwininfo is taken to mean a window with that title
                ' exists.
                found = look.ExitCode = 0
                If found Then Exit For
            Next
            Assert.True(found, "no main window")
            ' After the window shows, the program must still be running a second later, so a crash
            ' just after startup also fails the test.
            Threading.Thread.Sleep(1000)
            Assert.False(app.HasExited, "the program ended")
        Finally
            ' Kill sits in Finally so the started program never outlives the test, even when an
            ' assertion fails.
            If Not app.HasExited Then app.Kill()
        End Try
    End Sub

    ''' <summary>
    ''' Module 3, pressure angle 25 and pitch diameter 60 give a base radius of 30 cos 25° ≈ 27.19
    ''' and a tip radius of 30 + 3 = 33. The caller owns the returned form and must dispose it.
    ''' </summary>
    Private Shared Function Computed() As Form1
        Dim f As New Form1
        f.Show()
        f.Controls("modulo").Text = "3"
        f.Controls("angolo").Text = "25"
        f.Controls("diametro").Text = "60"
        CType(f.Controls("calcola"), Button).PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub CalcolaGivesElevenPointsOnTheInvoluteFromBaseToTipCircle()
        Using f = Computed()
            Dim lines = f.Controls("dati").Text.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
            Assert.Equal(11, lines.Length)
            Dim rb = 30 * Math.Cos(25 * Math.PI / 180)
            For Each line In lines
                Dim xy = line.Split(vbTab)
                Dim x = Double.Parse(xy(0)), y = Double.Parse(xy(1))
                ' A point of the involute at radius rho has roll angle t = sqrt(rho^2 / rb^2 - 1)
                ' and x = rb (sin t - t cos t).
                Dim t = Math.Sqrt(Math.Max(0, (x * x + y * y) / (rb * rb) - 1))
                ' The tolerance is 3 decimal places.
                Assert.Equal(rb * (Math.Sin(t) - t * Math.Cos(t)), x, 3)
            Next
            ' At roll angle 0 the curve starts on the base circle at (0, rb), and rb is printed
            ' rounded to 4 decimals, about 27.1892.
            Assert.Equal("0" & vbTab & Math.Round(rb, 4), lines(0))
            Dim last = lines(10).Split(vbTab)
            ' The last of the eleven points must lie on the tip circle of radius 33.
            Assert.Equal(33, Math.Sqrt(Double.Parse(last(0)) ^ 2 + Double.Parse(last(1)) ^ 2), 3)
        End Using
    End Sub

    <Fact>
    Public Sub CalcolaReportsAnInputThatIsNotANumber()
        Using f As New Form1, timer As New Timer With {.Interval = 300}
            Dim box As Form = Nothing
            AddHandler timer.Tick,
                Sub()
                    ' Any open form other than f is taken to be the error message.
                    box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(d) d IsNot f)
                    If box Is Nothing Then Return
                    timer.Stop()
                    box.Close()
                End Sub
            f.Show()
            f.Controls("modulo").Text = "abc"
            timer.Start()
            CType(f.Controls("calcola"), Button).PerformClick()
            ' box is set only if a second form appeared while the click ran.
            Assert.NotNull(box)
        End Using
    End Sub

    ' Clicks salva after a computation; a timer, started before the modal dialog opens, types
    ' the file name into Mono's save dialog and presses the given button. Returns dati.
    Private Shared Function Salva(file As String, press As String) As String
        Using f = Computed(), timer As New Timer With {.Interval = 300}
            AddHandler timer.Tick,
                Sub()
                    Dim dialog = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(d) d.Text = "Save As")
                    If dialog Is Nothing Then Return
                    timer.Stop()
                    ' The dialog's controls are nested, so the whole tree is walked instead of
                    ' only the top level.
                    Dim all As New List(Of Control), pending As New Stack(Of Control)({dialog})
                    While pending.Count > 0
                        Dim c = pending.Pop()
                        all.Add(c)
                        For Each child As Control In c.Controls : pending.Push(child) : Next
                    End While
                    ' The file name box is taken to be the first ComboBox with empty text.
                    all.OfType(Of ComboBox)().First(Function(c) c.Text = "").Text = file
                    all.OfType(Of Button)().First(Function(c) c.Text = press).PerformClick()
                End Sub
            timer.Start()
            CType(f.Controls("salva"), Button).PerformClick()
            Return f.Controls("dati").Text
        End Using
    End Function

    <Fact>
    Public Sub SalvaWritesTheInputsAndThePoints()
        Dim file = Path.GetTempFileName()
        ' The temp file is deleted so that only a save can create it again; the Cancel test relies
        ' on this.
        IO.File.Delete(file)
        Dim dati = Salva(file, "Save")
        Dim text = IO.File.ReadAllText(file)
        IO.File.Delete(file)
        Assert.Contains("Modulo (mm) = 3" & vbCrLf, text)
        Assert.Contains("Angolo di pressione = 25" & vbCrLf, text)
        Assert.Contains("Diametro primitivo (mm) = 60" & vbCrLf, text)
        ' The file must end with the header line, a blank line and then the dati text exactly.
        Assert.EndsWith(" X                   Y" & vbCrLf & Environment.NewLine & dati, text)
    End Sub

    <Fact>
    Public Sub CancellingTheDialogWritesNothing()
        Dim file = Path.GetTempFileName()
        IO.File.Delete(file)
        Salva(file, "Cancel")
        Assert.False(IO.File.Exists(file))
    End Sub
End Class
