Option Compare Text
Option Explicit On
Public Class frmRec
    ''' <summary>
    ''' The game of each record of the header, in the header's order.
    ''' </summary>
    Private ReadOnly RecordGames() As String = {"До угадывания всех, «Где написано?»", "До угадывания всех, «Что написано?»", _
        "10 текстов, «Где написано?»", "10 текстов, «Что написано?»", "20 текстов, «Где написано?»", _
        "20 текстов, «Что написано?»", "50 текстов, «Где написано?»", "50 текстов, «Что написано?»"}
    ''' <summary>
    ''' Lists the eight records of the current set, each after the name of its game.
    ''' </summary>
    Private Sub frmRec_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim records() As String = ReadRecords(CurrentBookSet)
        Dim record() As String
        Dim i As Short
        Label1.Text = "Рекорды набора «" & CurrentBookSet & "»:" & vbLf
        For i = 0 To 7
            record = Split(records(i), ",")
            ' The first two games count attempts, the other six count points.
            If i < 2 Then
                Label1.Text = Label1.Text & vbLf & RecordGames(i) & ": " & record(0) & " — " & record(1) & " " & popytok(record(1))
            Else
                Label1.Text = Label1.Text & vbLf & RecordGames(i) & ": " & record(0) & " — " & record(1) & " " & ballok(record(1))
            End If
        Next
    End Sub

    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        Me.Close()
    End Sub
End Class
