' A six-character text box for serial numbers that accepts only digits and backspace from the
' keyboard, writes 0 when left empty, and returns the value as five hex digits.
Option Strict On

Imports System.Windows.Forms

Partial Public Class Seriennummer
    Inherits TextBox

    Public Sub New()
        MyBase.new()
        Me.MaxLength = 6
        Me.AllowDrop = True
    End Sub
    
    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim intAsc As Integer = Asc(e.KeyChar)
        If intAsc >= 48 AndAlso intAsc <= 57 OrElse intAsc = 8 Then
            'zulaessige chars uebernehmen
        Else
            e.Handled = True
        End If
    End Sub
    
    Public Function hexsn() As String
        
        'Sn als Hex-Wert ausgeben
        Dim hexstr As String = Hex(Convert.ToInt64(Val(Text)))
        ' Prefixes five zeros, then keeps the last five characters, so 255 gives FF, then 00000FF,
        ' then 000FF; 999999, the six-digit maximum, gives F423F.
        Return ("00000" + hexstr).Substring(hexstr.Length, 5)
        
    End Function
    
    Private Sub seriennummer_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        If Text = "" Then
		    Text = "0"
        End If
    End Sub
End Class
