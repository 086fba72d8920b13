Option Compare Text
Option Explicit On
Public Class frmEnd
    ''' <summary>
    ''' Tells the result of the game that has just ended, from gamer, schet, txt_num and kol_txt.
    ''' A result that beats the set's record for this game is written into that pair of the header
    ''' of CurrentBookSet; the other lines of the file stay as they were.
    ''' </summary>
    Private Sub frmEnd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim records() As String
        Dim lines As New List(Of String)
        Dim nRec, result As Short

        If Not game Then
            Label1.Text = "Поздравляем!" & vbLf & "Все тексты пройдены."
            Exit Sub
        End If
        ' The first two records are the "until all guessed" game (fewest attempts best), the
        ' next six the normal game of 10, 20 and 50 texts (most points best); "where" before
        ' "what" in each.
        If game_obych Then
            result = schet
            nRec = CShort(2 + 2 * Array.IndexOf(New Short() {10, 20, 50}, kol_txt))
            Label1.Text = gamer & ", игра окончена." & vbLf & "Ваш результат: " & CStr(schet) & " " & ballok(CStr(schet)) & " из " & CStr(kol_txt * 3) & "."
        Else
            result = txt_num
            Label1.Text = gamer & ", вы угадали все " & CStr(kol_txt) & " " & textov(CStr(kol_txt)) & " за " & CStr(txt_num) & " " & AttemptsAccusativeWord(CStr(txt_num)) & "."
        End If
        If Not vsp_ssyl Then nRec += 1

        records = ReadRecords(CurrentBookSet)
        Dim record() As String = Split(records(nRec), ",")
        If (game_obych And result > Val(record(1))) Or (Not game_obych And result < Val(record(1))) Then
            Label1.Text = Label1.Text & vbLf & vbLf & "Это новый рекорд набора!"
            records(nRec) = gamer & "," & CStr(result)
            FileOpen(12, CurrentBookSet & ".nab", OpenMode.Input)
            Do Until EOF(12)
                lines.Add(LineInput(12))
            Loop
            FileClose(12)
            lines(0) = Mid(lines(0), 1, InStr(1, lines(0), ":")) & Join(records, ";")
            FileOpen(12, CurrentBookSet & ".nab", OpenMode.Output)
            For Each line As String In lines
                PrintLine(12, line)
            Next
            FileClose(12)
        Else
            Label1.Text = Label1.Text & vbLf & vbLf & "Рекорд набора: " & record(0) & " — " & record(1)
        End If
    End Sub

    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        Me.Close()
    End Sub
End Class
