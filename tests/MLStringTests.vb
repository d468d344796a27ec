Imports System.Globalization
Imports System.Threading
Imports Xunit

Public Class MLStringTests
    <Fact>
    Public Sub MlString_FollowsCulture_UnknownIdGivesNothing()
        Dim previous = Thread.CurrentThread.CurrentUICulture
        Try
            ' Switches the UI culture through ml_UseCulture; text id 11 must follow it, and an
            ' unknown id gives Nothing. Finally puts the thread's previous culture back.
            ml_UseCulture(New CultureInfo(SupportedCultures(0)))
            Assert.Equal("Beenden", ml_string(11))
            ml_UseCulture(New CultureInfo(SupportedCultures(1)))
            Assert.Equal("Quit", ml_string(11))
            Assert.Null(ml_string(999))
        Finally
            ml_UseCulture(previous)
        End Try
    End Sub
End Class
