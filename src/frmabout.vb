Option Compare Text
Option Explicit On
Public Class frmabout
    Private Sub frmabout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = My.Application.Info.ProductName & vbLf & "Версия " & My.Application.Info.Version.ToString() & vbLf & vbLf & My.Application.Info.Description
    End Sub

    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        Me.Close()
    End Sub
End Class
