''' <summary>
''' The rules the games rest on: how an answer is scored and how verses are drawn.
''' </summary>
Public Class RuleTests
    <Fact>
    Public Sub Where_answer_scores_by_book_chapter_and_verse_range_and_reddens_the_wrong_lists()
        Run(Sub()
                Dim f As MainForm = StartOn(Three)
                Answer = "Иван"
                Begin(f, 0, 0, 0, 0)
                Dim red As New List(Of Integer)
                OnDialog = Sub(d) red.Add({f.ListBox1, f.ListBox2, f.ListBox3}.Count(Function(l) l.BackColor.G = 0))
                Dim scores As New List(Of Integer)
                For Each answer() As Integer In {({43, 3, 17}), ({43, 3, 20}), ({43, 4, 17}), ({44, 3, 17})}
                    bibGen = fnTobib("43%3^16-18_Ибо так возлюбил Бог мир")
                    Pick(f, answer(0), answer(1), answer(2))
                    scores.Add(ocenka)
                Next
                Assert.Equal({3, 2, 1, 0}, scores)
                Assert.Equal({0, 1, 2, 3}, red)
            End Sub)
    End Sub

    <Fact>
    Public Sub What_answer_counts_each_verse_word_once_in_any_order_and_case()
        Run(Sub()
                Dim f As MainForm = StartOn(Three)
                Answer = "Иван"
                Begin(f, 0, 0, 1, 2)
                Dim cases = {({"Всё Писание богодухновенно и полезно для научения, для обличения, для исправления, для наставления в праведности", "ДЛЯ научения, для всё писание: богодухновенно и полезно", "3"}),
                             ({"Всё Писание богодухновенно и полезно для научения, для обличения, для исправления, для наставления в праведности", "полезно для научения для обличения", "2"}),
                             ({"Всё Писание богодухновенно и полезно для научения, для обличения, для исправления, для наставления в праведности", "писание 123 abc в", "1"}),
                             ({"Всё Писание богодухновенно и полезно для научения, для обличения, для исправления, для наставления в праведности", "праведности", "0"}),
                             ({"Бог есть любовь.", "Любовь!  есть, БОГ", "3"}),
                             ({"Бог есть любовь.", "есть бог", "2"}),
                             ({"Бог есть любовь.", "бог бог бог", "1"}),
                             ({"Бог есть любовь.", "", "0"})}
                For Each c() As String In cases
                    bibGen = fnTobib("62%3^16-16_" & c(0))
                    f.TextBox1.Text = c(1)
                    f.btnOtvet.PerformClick()
                    Assert.Equal(c(1) & " " & c(2), c(1) & " " & ocenka)
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub Every_verse_of_the_set_can_be_drawn()
        Run(Sub()
                Dim f As MainForm = StartOn(Three(0), Three(1))
                Begin(f, 1, -1, 0)
                Dim drawn As New HashSet(Of String)
                For i As Integer = 1 To 40
                    f.gen_txt()
                    drawn.Add(bibGen.txt)
                    f.gen_ssyl()
                    drawn.Add(bibGen.Book)
                Next
                Assert.Equal(4, drawn.Count)
            End Sub)
    End Sub
End Class
