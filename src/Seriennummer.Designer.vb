Partial Public Class Seriennummer

    Private Sub InitializeComponent()
        'damit nicht im Quelltext immer verschoben wird beim Einfuegen des Control
        Me.SuspendLayout()
        'Seriennummer
        Me.ResumeLayout(False)

    End Sub
End Class
