Imports System.IO
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Text
Imports System.Threading
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Ein Form1 für alle Tests, gestartet wie im Programm über My.Application auf einem eigenen UI-Thread.
''' Der Empfänger belegt UDP-Port 32000 für die ganze Laufzeit des Prozesses.
''' </summary>
Public Class Form1Fixture
    Implements IDisposable

    ''' <summary>
    ''' Set by the constructor's polling loop; every test in Form1Tests reaches this same Form1
    ''' through the class fixture, so any test that changes its state must put that state back.
    ''' </summary>
    Public Form As Form1
    ''' <summary>
    ''' Holds the tone index Form1 picked at startup, read before the selection is cleared; the
    ''' start test expects 3, matching the saved setting ton = "3".
    ''' </summary>
    Public StartTone As Integer
    ''' <summary>
    ''' A temporary file that each fake browser script appends one line to: its own name, then its
    ''' arguments.
    ''' </summary>
    Public ReadOnly BrowserLog As String = Path.GetTempFileName()

    Public Sub New()
        ' Browser, die ihren Aufruf in BrowserLog schreiben, vorn im PATH
        Dim dir = Path.Combine(Path.GetTempPath(), "norrilin-tests")
        Directory.CreateDirectory(dir)
        ' Each script has a shebang and is made executable with chmod, so running it needs a Unix
        ' shell.
        For Each name In {"firefox.exe", "IExplore.exe"}
            File.WriteAllText(Path.Combine(dir, name), "#!/bin/sh" & vbLf & "echo """ & name & " $*"" >> " & BrowserLog & vbLf)
            Process.Start("chmod", "+x " & Path.Combine(dir, name)).WaitForExit()
        Next
        ' Uses ":" as the separator and puts the script folder first, so these scripts are found
        ' before any real browser.
        Environment.SetEnvironmentVariable("PATH", dir & ":" & Environment.GetEnvironmentVariable("PATH"))
        With Global.NorriLin.My.MySettings.Default
            ' Ein leeres Feld zählt als 0.
            .IP1 = "127" : .IP2 = "000" : .IP3 = "" : .IP4 = "01"
            .Firefox = True : .InternetExplorer = False : .openBrowser = True
            .AlleRufe = True : .Seriennummer = "255" : .ton = "3"
        End With
        ' Start wie im Programm: My.Application erstellt Form1 als Hauptformular.
        Dim ui As New Thread(Sub() Global.NorriLin.My.MyProject.Application.Run(New String() {}))
        ' WinForms needs an STA thread, and a background thread does not keep the test process
        ' alive after the tests end.
        ui.SetApartmentState(ApartmentState.STA)
        ui.IsBackground = True
        ui.Start()
        Dim sw = Stopwatch.StartNew()
        ' Polls every 20 ms for up to 30 s until Form1 is open and its client is set, because the
        ' form is created on the other thread.
        While (Form Is Nothing OrElse Form.client Is Nothing) AndAlso sw.ElapsedMilliseconds < 30000
            Form = Application.OpenForms.OfType(Of Form1)().FirstOrDefault()
            Thread.Sleep(20)
        End While
        Assert.True(Form?.client IsNot Nothing, "Form1 hat den Empfänger nicht gestartet")
        ' Die Ruftöne liegen nicht neben dem Testhost; ohne Auswahl spielt rufton_cb nichts.
        StartTone = Form.Invoke(Function() Form.Rufton_cb1.SelectedIndex)
        Form.Invoke(Sub() Form.Rufton_cb1.SelectedIndex = -1)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Beenden wie der Benutzer: Einstellungsfenster öffnen, "Beenden" klicken
        Form.Invoke(Sub()
                        Form.Show()
                        Form.Button1.PerformClick()
                    End Sub)
    End Sub
End Class

Public Class Form1Tests
    Implements IClassFixture(Of Form1Fixture)

    Private ReadOnly fx As Form1Fixture
    Private ReadOnly f As Form1

    Public Sub New(fixture As Form1Fixture)
        fx = fixture
        f = fixture.Form
    End Sub

    ''' <summary>Sendet eine Meldung wie der TCS-Server; True, wenn Form1 sie als Ruf annimmt.</summary>
    Private Function Ring(text As String, waitMs As Integer) As Boolean
        ' Form1 counts as having taken the ring only when lastDate changes, so a message it
        ' rejects returns False once waitMs has passed.
        Dim before = f.lastDate
        Using c As New UdpClient()
            Dim data = Encoding.ASCII.GetBytes(text)
            c.Send(data, data.Length, "127.0.0.1", 32000)
        End Using
        Return WaitFor(Function() f.lastDate <> before, waitMs)
    End Function

    ''' <summary>
    ''' Checks the condition before the timeout on each pass, so a condition that is already true
    ''' returns at once; otherwise it sleeps 20 ms between checks.
    ''' </summary>
    Private Shared Function WaitFor(condition As Func(Of Boolean), waitMs As Integer) As Boolean
        Dim sw = Stopwatch.StartNew()
        While Not condition()
            If sw.ElapsedMilliseconds >= waitMs Then Return False
            Thread.Sleep(20)
        End While
        Return True
    End Function

    ''' <summary>
    ''' Calls the protected OnKeyPress through reflection to run the KeyPress handlers as typing
    ''' would; True means the key was rejected. It has to run on the UI thread.
    ''' </summary>
    Private Function Press(box As TextBox, key As Char) As Boolean
        Dim e As New KeyPressEventArgs(key)
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {e})
        Return e.Handled
    End Function

    <Fact>
    Public Sub Start_HidesItself_FillsTones_SelectsSavedTone_BuildsServerAddress()
        Assert.False(f.Invoke(Function() f.Visible))
        Assert.Equal(13, f.Invoke(Function() f.Rufton_cb1.Items.Count))
        Assert.Equal(3, fx.StartTone)
        Assert.Equal("127.0.0.1", f.tcsserver)
    End Sub

    <Fact>
    Public Sub Ring_OpensChosenBrowserAtServer()
        ' Moves lastDate 10 s into the past so the five-second rule does not block this ring.
        f.lastDate = Date.Now.AddSeconds(-10)
        Dim start = Date.Now
        Assert.True(Ring("127.0.0.1_tuer_000FF", 5000))
        Assert.True(f.lastDate >= start)
        ' The result of WaitFor is ignored so that Assert.Contains, when the line is missing,
        ' fails with the log text in its message.
        WaitFor(Function() File.ReadAllText(fx.BrowserLog).Contains("firefox.exe http://127.0.0.1"), 5000)
        Assert.Contains("firefox.exe http://127.0.0.1" & vbLf, File.ReadAllText(fx.BrowserLog))

        ' Ohne startbaren Browser hört der Empfänger weiter auf Rufe.
        f.browser = 0
        Try
            For i = 1 To 2
                f.lastDate = Date.Now.AddSeconds(-10)
                Assert.True(Ring("127.0.0.1_tuer_000FF", 5000))
            Next
        Finally
            ' Put back in Finally because later tests share this form.
            f.browser = 1
        End Try
    End Sub

    <Fact>
    Public Sub Ring_Rules_SerialFilter_Server_FiveSeconds()
        f.lastDate = Date.Now.AddSeconds(-10)
        Assert.False(Ring("127.0.0.1_tuer_00100", 500))
        Assert.False(Ring("127.0.0.10_tuer_000FF", 500))
        Assert.True(Ring("127.0.0.1_tuer_000FF", 5000))
        Assert.False(Ring("127.0.0.1_tuer_000FF", 500))
        ' Umgestellt wird wie vom Benutzer im offenen Einstellungsfenster.
        f.Invoke(Sub()
                     f.Show()
                     f.cb_nursn.Checked = False
                 End Sub)
        Try
            f.lastDate = Date.Now.AddSeconds(-10)
            ' Once the serial filter is switched off, the serial 00100 rejected above must be
            ' accepted.
            Assert.True(Ring("127.0.0.1_tuer_00100", 5000))
        Finally
            f.Invoke(Sub()
                         f.cb_nursn.Checked = True
                         f.Hide()
                     End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub SettingsWindow_Fields()
        f.Invoke(Sub() f.Show())
        Try
            For Each box As TextBox In {f.TextIP1, f.TextIP2, f.TextIP3, f.TextIP4, f.tb_sn}
                ' Letters must be rejected, while digits and backspace (ChrW(8)) must get through,
                ' in each IP field and in the serial field.
                Assert.True(f.Invoke(Function() Press(box, "a"c)), box.Name)
                Assert.False(f.Invoke(Function() Press(box, "7"c)), box.Name)
                Assert.False(f.Invoke(Function() Press(box, ChrW(8))), box.Name)
            Next
            f.Invoke(Sub() f.tb_sn.Text = "")
            ' An empty serial field gives "00000", and leaving the field writes "0" back into it.
            Assert.Equal("00000", f.Invoke(Function() f.tb_sn.hexsn()))
            f.Invoke(Sub() GetType(Control).GetMethod("OnLeave", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.tb_sn, {EventArgs.Empty}))
            Assert.Equal("0", f.Invoke(Function() f.tb_sn.Text))
            f.Invoke(Sub() f.tb_sn.Text = "255")
            Assert.Equal("000FF", f.Invoke(Function() f.tb_sn.hexsn()))

            ' The test expects exactly one browser to stay chosen: clearing one radio button
            ' checks the other.
            f.Invoke(Sub() f.RFirefox.Checked = False)
            Assert.True(f.Invoke(Function() f.RIExplorer.Checked))
            f.Invoke(Sub() f.RIExplorer.Checked = False)
            Assert.True(f.Invoke(Function() f.RFirefox.Checked))

            f.Invoke(Sub() f.cb_nursn.Checked = False)
            Assert.False(f.Invoke(Function() f.tb_sn.Visible OrElse f.lbl_sn.Visible))
            f.Invoke(Sub() f.cb_nursn.Checked = True)
            Assert.True(f.Invoke(Function() f.tb_sn.Visible AndAlso f.lbl_sn.Visible))
        Finally
            f.Invoke(Sub() f.Hide())
        End Try
    End Sub
End Class
