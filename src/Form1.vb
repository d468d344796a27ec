' Runs as a tray listener that rings a tone when a matching UDP notice arrives. Shown reads the
' settings once from the form's controls, builds the server address, hides the form and starts the
' background worker. The worker blocks on UDP port 32000 and checks each datagram's ASCII text for
' a prefix made from that address. It ignores any match within five seconds of the last accepted
' one. Otherwise it plays the tone through Invoke and either shows a balloon tip or opens the
' chosen browser at the address.
Imports System
Imports System.Net.Sockets
Imports System.Net
Imports System.Text
Imports Microsoft.VisualBasic

Public Class Form1
    ''' <summary>
    ''' Lets the worker thread marshal rufton_play onto the thread that owns Rufton_cb1.
    ''' </summary>
    Public Delegate Sub dlgrufton_play()
    Private Sub rufton_play()
        Rufton_cb1.play()
    End Sub

    Public client As UdpClient
    Public receivePoint As IPEndPoint
    ''' <summary>
    ''' Set when the form is created, so a matching notice within the first five seconds after start
    ''' is ignored.
    ''' </summary>
    Public lastDate As Date = Date.Now
    Public port As Integer
    ''' <summary>
    ''' 1 means Firefox and 2 means Internet Explorer; it stays 0 if neither radio button is
    ''' checked.
    ''' </summary>
    Public browser As Int16
    Public ton As Boolean
    Public tcsserver As String
    ''' <summary>
    ''' The tick difference is divided as a Double and Convert.ToInt64 rounds half to even. For
    ''' example, 5.5 s gives 55,000,000 / 10,000,000 = 5.5, which rounds to 6 and passes the "&gt;
    ''' 5" test. If d1 is earlier than d2, the result is negative.
    ''' </summary>
    Function DiffSeconds(ByVal d1 As Date, ByVal d2 As Date) As Long
        Return Convert.ToInt64((d1.Ticks - d2.Ticks) / TimeSpan.TicksPerSecond)
    End Function
    Private Sub Form1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Rufton_cb1.init()
        If RFirefox.Checked Then
            Me.browser = 1
        ElseIf RIExplorer.Checked Then
            Me.browser = 2
        End If
        ' tb_index holds the saved tone index as text; Convert.ToInt16 throws if that text is
        ' empty or not a number.
        Rufton_cb1.SelectedIndex = Convert.ToInt16(tb_index.Text)
        Me.port = 32000


        ' Each part goes through Val so "010" becomes "10" and an empty field becomes "0". The result
        ' is compared as text with incoming notices, so its exact form matters.
        Me.tcsserver = Val(TextIP1.Text) & "." & Val(TextIP2.Text) & "." & Val(TextIP3.Text) & "." & Val(TextIP4.Text)

        ' Settings are read only here, so edits made later on the visible form take effect only
        ' after Button3 restarts the application.
        Me.Hide()
        BackgroundWorker1.RunWorkerAsync()
    End Sub
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Under Mono a tray icon left for the finalizer keeps the process from ending.
        NotifyIcon1.Dispose()
        Application.Exit()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
    Private Sub TextIP_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextIP1.KeyPress, TextIP2.KeyPress, TextIP3.KeyPress, TextIP4.KeyPress
        Dim Code = Asc(e.KeyChar)
        ' Only the digits 0 to 9 (codes 48 to 57) and backspace (8) reach the box.
        If Code < 48 OrElse Code > 57 Then
            If Not Code = 8 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Stores the current tone choice where Shown reads it back after the restart.
        tb_index.Text = Rufton_cb1.SelectedIndex
        My.Settings.Save()
        NotifyIcon1.Dispose()
        Application.Restart()
    End Sub

    Private Sub RIExplorer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RIExplorer.CheckedChanged
        ' Together with the handler below, this keeps exactly one of the two radio buttons
        ' checked.
        If RIExplorer.Checked = False Then
            RFirefox.Checked = True
        End If
    End Sub

    Private Sub RFirefox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RFirefox.CheckedChanged
        If RFirefox.Checked = False Then
            RIExplorer.Checked = True
        End If
    End Sub

    Private Sub NotifyIcon1_BalloonTipClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotifyIcon1.BalloonTipClicked
        Dim process As New System.Diagnostics.Process
        If browser = 1 Then
            process.StartInfo.FileName = "firefox.exe"
        ElseIf browser = 2 Then
            process.StartInfo.FileName = "IExplore.exe"
        End If
        ' The address is the one Shown built from the four boxes.
        process.StartInfo.Arguments = "http://" & tcsserver
        process.Start()
        process.Dispose()
    End Sub

    Private Sub NotifyIcon1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotifyIcon1.DoubleClick
        Me.Show()
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' The port is bound once. The loop below never exits, so the worker never completes.
        Me.client = New UdpClient(port)
        Me.receivePoint = New IPEndPoint(IPAddress.Any, 0)
        Dim rufPasst As Boolean = False
        While True
            ' Blocks until a datagram arrives. receivePoint is overwritten with the sender, but
            ' only the payload is checked.
            Dim received As Byte() = Me.client.Receive(Me.receivePoint)

            If cb_nursn.Checked = True Then
                rufPasst = System.Text.Encoding.ASCII.GetString(received).StartsWith(Me.tcsserver & "_tuer_" & tb_sn.hexsn())
            Else
                rufPasst = System.Text.Encoding.ASCII.GetString(received).StartsWith(Me.tcsserver & "_tuer")
            End If

            If rufPasst = True Then
                ' lastDate moves only on accepted notices, so a burst of matches within five
                ' seconds rings once.
                If Me.DiffSeconds(Date.Now, Me.lastDate) > 5 Then
                    Me.lastDate = Date.Now
                    ' Invoke blocks the worker until the tone call returns on the UI thread.
                    Rufton_cb1.Invoke(New dlgrufton_play(AddressOf rufton_play))
                    If cb_openbrowser.Checked = False Then
                        ' The balloon window must be made on the UI thread too, or Mono never paints it.
                        Me.Invoke(New MethodInvoker(Sub() NotifyIcon1.ShowBalloonTip(30)))
                    Else
                        Dim process As New System.Diagnostics.Process
                        If browser = 1 Then
                            process.StartInfo.FileName = "firefox.exe"
                        ElseIf browser = 2 Then
                            process.StartInfo.FileName = "IExplore.exe"
                        End If
                        process.StartInfo.Arguments = "http://" & Me.tcsserver
                        Try
                            process.Start()
                        Catch ex As Exception
                            ' No browser chosen or found: the tone has rung, and the worker must keep listening.
                        Finally
                            process.Dispose()
                        End Try
                    End If


                End If
            End If
        End While
    End Sub

    Private Sub lautspr1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lautspr1.Click
        ' Plays the tone directly, because this click already runs on the UI thread.
        rufton_play()
    End Sub

    Private Sub cb_nursn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_nursn.CheckedChanged
        ' The serial field is shown only while notices are filtered by serial.
        If cb_nursn.Checked = True Then
            lbl_sn.Visible = True
            tb_sn.Visible = True
        Else
            lbl_sn.Visible = False
            tb_sn.Visible = False
        End If
    End Sub

    Private Sub lautspr1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lautspr1.Paint

    End Sub
End Class
