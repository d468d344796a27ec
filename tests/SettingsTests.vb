Imports System.Configuration
Imports System.IO
Imports Xunit

Public Class SettingsTests
    <Fact>
    Public Sub Save_KeepsEveryValue_UntouchedOnesIncluded()
        ' Wie beim ersten Speichern: noch keine user.config (Mono legt sie unter
        ' LocalApplicationData/<Firma>/<Programm>_<Kennung>/ ab).
        Dim local = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        ' Deletes user.config in every company folder under the pattern NorriLin.Tests_*, so that
        ' Save runs as the first save.
        For Each company In Directory.GetDirectories(local)
            For Each app In Directory.GetDirectories(company, "NorriLin.Tests_*")
                File.Delete(Path.Combine(app, "user.config"))
            Next
        Next
        Dim s As New Global.NorriLin.My.MySettings()
        s.ton = "7"
        s.Save()

        ' A new instance reloads from user.config; every property other than ton must still hold
        ' its default, which fails if untouched values were written empty.
        Dim after As New Global.NorriLin.My.MySettings()
        For Each p As SettingsProperty In after.Properties
            Assert.Equal(If(p.Name = "ton", "7", CStr(p.DefaultValue)), CStr(after(p.Name)))
        Next
    End Sub
End Class
