' A drop-down list of thirteen ring tone names, filled by init, whose selected entry play sounds
' as a numbered WAV file from the Ruftöne folder beside the executable.
Imports System.Media
Imports System.Windows.Forms


Public Class rufton_cb
    Inherits System.Windows.Forms.ComboBox
    
    Public Sub init()
        DropDownStyle = ComboBoxStyle.DropDownList
        Items.Clear()
        Items.Add("Alphaton 1")
        Items.Add("Alphaton 2")
        Items.Add("Alphaton 3")
        Items.Add("Alphaton 4")
        Items.Add("Alphaton 5")
        Items.Add("Alphaton 6")
        Items.Add("Gongton einfach")
        Items.Add("Gongton zweifach 1")
        Items.Add("Gongton zweifach 2")
        Items.Add("Gongton dreifach")
        Items.Add("Alphaton dreifach")
        Items.Add("Gongton vierfach 1")
        Items.Add("Gongton vierfach 2")
    End Sub

    Public Sub play()
        Dim p As SoundPlayer = New SoundPlayer()
        If SelectedIndex >= 0 And SelectedIndex < 13 Then
            ' The index is zero-based while files are numbered from 1, so the third entry, index
            ' 2, plays RT3.wav.
            p.SoundLocation = Application.StartupPath + "\Ruftöne\RT" + CStr(SelectedIndex+1) + ".wav"
            p.Play()
        End If
    End Sub
End Class
