Option Strict On

Imports System.Threading
Imports System.Reflection
Imports System.Resources


Module MLString

    Private RootNamespace As String = "NorriLin" 'default namespace
    ''' <summary>
    ''' The base name must match the embedded MultiLang resource in this assembly.
    ''' </summary>
    Private ResMgr As New ResourceManager(RootNamespace & ".MultiLang", Assembly.GetExecutingAssembly)

    'These are the cultures available for this app.  Add more as desired
    Public SupportedCultures() As String = New String() {"de-DE", _
                        "en"}

    ' Changes the language used in this app to the specified culture
    Public Sub ml_UseCulture(ByVal ci As System.Globalization.CultureInfo)
        ' Set the new culture on the current thread
        Thread.currentThread.CurrentUICulture = ci
    End Sub

    Public Function ml_string(ByVal StringID As Integer, Optional ByVal Text As String = "") As String
        Return ml_resource(StringID)
    End Function
    
    Public Function ml_resource(ByVal StringID As Integer) As String
        ' ID 12 looks up "_12" in the current UI culture set by ml_UseCulture; an unknown key
        ' returns Nothing.
        Return ResMgr.GetString("_" & StringID.ToString())
    End Function

End Module
