<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lautspr1 = New System.Windows.Forms.Panel()
        Me.Rufton_cb1 = New NorriLin.rufton_cb()
        Me.cb_openbrowser = New System.Windows.Forms.CheckBox()
        Me.tb_sn = New NorriLin.Seriennummer()
        Me.lbl_sn = New System.Windows.Forms.Label()
        Me.tb_index = New System.Windows.Forms.TextBox()
        Me.cb_nursn = New System.Windows.Forms.CheckBox()
        Me.TextIP4 = New System.Windows.Forms.TextBox()
        Me.TextIP3 = New System.Windows.Forms.TextBox()
        Me.TextIP2 = New System.Windows.Forms.TextBox()
        Me.TextIP1 = New System.Windows.Forms.TextBox()
        Me.RIExplorer = New System.Windows.Forms.RadioButton()
        Me.RFirefox = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button3.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.Name = "Button3"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.Name = "Button2"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        resources.ApplyResources(Me.NotifyIcon1, "NotifyIcon1")
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'lautspr1
        '
        resources.ApplyResources(Me.lautspr1, "lautspr1")
        Me.lautspr1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lautspr1.Name = "lautspr1"
        '
        'Rufton_cb1
        '
        Me.Rufton_cb1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Rufton_cb1.FormattingEnabled = True
        resources.ApplyResources(Me.Rufton_cb1, "Rufton_cb1")
        Me.Rufton_cb1.Name = "Rufton_cb1"
        Me.Rufton_cb1.Tag = "1"
        '
        'cb_openbrowser
        '
        resources.ApplyResources(Me.cb_openbrowser, "cb_openbrowser")
        Me.cb_openbrowser.Checked = My.MySettings.Default.openBrowser
        Me.cb_openbrowser.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "openBrowser", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cb_openbrowser.Name = "cb_openbrowser"
        Me.cb_openbrowser.UseVisualStyleBackColor = True
        '
        'tb_sn
        '
        Me.tb_sn.AllowDrop = True
        Me.tb_sn.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Seriennummer", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.tb_sn.DataBindings.Add(New System.Windows.Forms.Binding("Visible", My.MySettings.Default, "AlleRufe", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.tb_sn, "tb_sn")
        Me.tb_sn.Name = "tb_sn"
        Me.tb_sn.Text = My.MySettings.Default.Seriennummer
        Me.tb_sn.Visible = My.MySettings.Default.AlleRufe
        '
        'lbl_sn
        '
        resources.ApplyResources(Me.lbl_sn, "lbl_sn")
        Me.lbl_sn.DataBindings.Add(New System.Windows.Forms.Binding("Visible", My.MySettings.Default, "AlleRufe", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lbl_sn.Name = "lbl_sn"
        Me.lbl_sn.Visible = My.MySettings.Default.AlleRufe
        '
        'tb_index
        '
        Me.tb_index.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "ton", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.tb_index, "tb_index")
        Me.tb_index.Name = "tb_index"
        Me.tb_index.Text = My.MySettings.Default.ton
        '
        'cb_nursn
        '
        resources.ApplyResources(Me.cb_nursn, "cb_nursn")
        Me.cb_nursn.Checked = My.MySettings.Default.AlleRufe
        Me.cb_nursn.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_nursn.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "AlleRufe", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cb_nursn.Name = "cb_nursn"
        Me.cb_nursn.UseVisualStyleBackColor = True
        '
        'TextIP4
        '
        Me.TextIP4.BackColor = System.Drawing.Color.White
        Me.TextIP4.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "IP4", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.TextIP4, "TextIP4")
        Me.TextIP4.Name = "TextIP4"
        Me.TextIP4.Text = My.MySettings.Default.IP4
        '
        'TextIP3
        '
        Me.TextIP3.BackColor = System.Drawing.Color.White
        Me.TextIP3.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "IP3", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.TextIP3, "TextIP3")
        Me.TextIP3.Name = "TextIP3"
        Me.TextIP3.Text = My.MySettings.Default.IP3
        '
        'TextIP2
        '
        Me.TextIP2.BackColor = System.Drawing.Color.White
        Me.TextIP2.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "IP2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.TextIP2, "TextIP2")
        Me.TextIP2.Name = "TextIP2"
        Me.TextIP2.Text = My.MySettings.Default.IP2
        '
        'TextIP1
        '
        Me.TextIP1.BackColor = System.Drawing.Color.White
        Me.TextIP1.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "IP1", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        resources.ApplyResources(Me.TextIP1, "TextIP1")
        Me.TextIP1.Name = "TextIP1"
        Me.TextIP1.Text = My.MySettings.Default.IP1
        '
        'RIExplorer
        '
        resources.ApplyResources(Me.RIExplorer, "RIExplorer")
        Me.RIExplorer.Checked = My.MySettings.Default.InternetExplorer
        Me.RIExplorer.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "InternetExplorer", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.RIExplorer.Name = "RIExplorer"
        Me.RIExplorer.TabStop = True
        Me.RIExplorer.UseVisualStyleBackColor = True
        '
        'RFirefox
        '
        resources.ApplyResources(Me.RFirefox, "RFirefox")
        Me.RFirefox.Checked = My.MySettings.Default.Firefox
        Me.RFirefox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "Firefox", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.RFirefox.Name = "RFirefox"
        Me.RFirefox.UseVisualStyleBackColor = True
        '
        'Form1
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cb_openbrowser)
        Me.Controls.Add(Me.tb_sn)
        Me.Controls.Add(Me.lbl_sn)
        Me.Controls.Add(Me.tb_index)
        Me.Controls.Add(Me.cb_nursn)
        Me.Controls.Add(Me.lautspr1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Rufton_cb1)
        Me.Controls.Add(Me.TextIP4)
        Me.Controls.Add(Me.TextIP3)
        Me.Controls.Add(Me.TextIP2)
        Me.Controls.Add(Me.TextIP1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.RIExplorer)
        Me.Controls.Add(Me.RFirefox)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Name = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextIP4 As System.Windows.Forms.TextBox
    Friend WithEvents TextIP3 As System.Windows.Forms.TextBox
    Friend WithEvents TextIP2 As System.Windows.Forms.TextBox
    Friend WithEvents TextIP1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents RIExplorer As System.Windows.Forms.RadioButton
    Friend WithEvents RFirefox As System.Windows.Forms.RadioButton
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Rufton_cb1 As NorriLin.rufton_cb
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lautspr1 As System.Windows.Forms.Panel
    Friend WithEvents cb_nursn As System.Windows.Forms.CheckBox
    Friend WithEvents tb_index As System.Windows.Forms.TextBox
    Friend WithEvents lbl_sn As System.Windows.Forms.Label
    Friend WithEvents tb_sn As NorriLin.Seriennummer
    Friend WithEvents cb_openbrowser As System.Windows.Forms.CheckBox

End Class
