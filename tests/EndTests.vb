''' <summary>
''' The end of a game (frmEnd) and the set's records in its header (frmRec).
''' </summary>
Public Class EndTests
    <Fact>
    Public Sub A_where_game_stores_a_beaten_record_that_the_records_window_shows_and_a_worse_game_leaves_it()
        Run(Sub()
                Dim f As MainForm = StartOn(Three)
                Answer = "Иван"
                Begin(f, 0, 0, 0, 0)
                For i As Integer = 1 To 10
                    PickRight(f)
                Next
                Assert.Contains("Иван, игра окончена." & vbLf & "Ваш результат: 30 баллов из 30." & vbLf & vbLf & "Это новый рекорд набора!", Shown.Last())
                Dim lines() As String = File.ReadAllLines("Набор.nab")
                Assert.Equal("0%0^0-0_Набор:---,1000;---,1000;Иван,30;---,0;---,0;---,0;---,0;---,0;", lines(0))
                Assert.Equal(Three, lines.Skip(1))
                f.MenuItem22.PerformClick()
                Assert.Contains("10 текстов, «Где написано?»: Иван — 30 баллов", Shown.Last())

                Answer = "Пётр"
                Begin(f, 0, 0, 0, 0)
                For i As Integer = 1 To 10
                    Pick(f, 66, 1, 1)
                Next
                Assert.Contains("Рекорд набора: Иван — 30", Shown.Last())
                Assert.Equal(lines, File.ReadAllLines("Набор.nab"))
            End Sub)
    End Sub

    <Fact>
    Public Sub A_what_game_until_all_guessed_stores_its_attempts()
        Run(Sub()
                Dim f As MainForm = StartOn(Three)
                Answer = "Иван"
                Begin(f, 0, 1, 1)
                f.btnOtvet.PerformClick()
                For i As Integer = 1 To 3
                    f.TextBox1.Text = bibGen.txt
                    f.btnOtvet.PerformClick()
                Next
                Assert.Contains("Иван, вы угадали все 3 текста за 4 попытки.", Shown.Last())
                Assert.StartsWith("0%0^0-0_Набор:---,1000;Иван,4;---,0;", File.ReadAllLines("Набор.nab")(0))
            End Sub)
    End Sub

    <Fact>
    Public Sub A_where_training_removes_a_remembered_verse_once_guessed_and_ends_after_its_last_verse()
        Run(Sub()
                Dim f As MainForm = StartOn(Three)
                Dim rememberAt As Integer = 0
                OnDialog = Sub(d)
                               If TypeOf d Is ResultForm AndAlso Shown.Count = rememberAt Then CType(d, ResultForm).Check1.CheckState = CheckState.Checked
                           End Sub
                Begin(f, 1, -1, 0)
                Dim remembered As bibtext = bibGen
                For i As Integer = 1 To 4
                    Pick(f, 66, 1, 1)
                Next
                Assert.Equal(remembered.txt, bibGen.txt)
                PickRight(f)
                Assert.DoesNotContain(BookSet, Function(v) v.txt = remembered.txt)
                PickRight(f)
                PickRight(f)
                Assert.Contains("Все тексты пройдены.", Shown.Last())
                Assert.True(f.Label14.Visible)
                Assert.Equal("0%0^0-0_Набор" & Header, File.ReadAllLines("Набор.nab")(0))

                rememberAt = Shown.Count
                Begin(f, 1, -1, 0)
                remembered = bibGen
                PickRight(f)
                For i As Integer = 1 To 3
                    Pick(f, 66, 1, 1)
                Next
                Assert.NotEqual(remembered.txt, bibGen.txt)
                PickRight(f)
                PickRight(f)
                Assert.Contains("Все тексты пройдены.", Shown.Last())
            End Sub)
    End Sub
End Class
