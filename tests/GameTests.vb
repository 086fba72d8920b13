''' <summary>
''' The jobs of the main window, each played through MainForm as the program joins it.
''' </summary>
Public Class GameTests
    <Fact>
    Public Sub Start_lists_the_sets_and_shows_the_mode_choice()
        Run(Sub()
                NewFolder()
                WriteSet("Первый", Three)
                WriteSet("Второй", Three)
                Dim f As MainForm = Start()
                Assert.Equal({"Второй", "Первый"}, f.MenuItem11.Items.Cast(Of String).OrderBy(Function(s) s))
                Assert.Equal(0, f.MenuItem11.SelectedIndex)
                Assert.Equal(nabs(0), CurrentBookSet)
                Assert.Equal({0, 0, 0, 0}, {f.MenuItem3.SelectedIndex, f.MenuItem4.SelectedIndex, f.MenuItem5.SelectedIndex, f.MenuItem6.SelectedIndex})
                Assert.True(f.Label14.Visible)
                Assert.False(f.ListBox1.Visible)
                Assert.Equal(150, nomera(19, 0))
                Assert.Equal(21, nomera(66, 22))
            End Sub)
    End Sub

    <Fact>
    Public Sub First_start_without_a_set_makes_one_that_can_be_played()
        Run(Sub()
                NewFolder()
                Answer = "Мой набор"
                Dim f As MainForm = Start()
                Assert.StartsWith("MessageBox", Shown(0).Replace("Form", ""))
                Assert.Equal({"0%0^0-0_Мой набор" & Header, "1%1^1-1_В начале сотворил Бог небо и землю."}, File.ReadAllLines("Мой набор.nab"))
                Assert.Equal("Мой набор", CurrentBookSet)
                Answer = "Иван"
                Begin(f, 0, 0, 0)
                Assert.Equal("В начале сотворил Бог небо и землю.", f.Label1.Text)
                Pick(f, 1, 1, 1)
                Assert.Equal("3", f.Label8.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Where_game_scores_flashes_wrong_lists_and_ends_after_ten_texts()
        Run(Sub()
                Dim f As MainForm = StartOn(Three)
                Answer = "Иван"
                Begin(f, 0, 0, 0, 0)
                Assert.Equal("Иван", f.Label16.Text)
                Dim red As New List(Of Boolean)
                OnDialog = Sub(d)
                               If TypeOf d Is ResultForm Then red.Add(f.ListBox1.BackColor.R = 255 And f.ListBox1.BackColor.G = 0)
                           End Sub
                Pick(f, 66, 1, 1)
                Assert.Contains("Правильный ответ", Shown.Last())
                Assert.Equal("0", f.Label8.Text)
                Assert.Equal("2", f.Label4.Text)
                For i As Integer = 2 To 10
                    PickRight(f)
                Next
                Assert.Equal({True, False, False, False, False, False, False, False, False, False}, red)
                Assert.Contains("МОЛОДЕЦ", Shown(2))
                Assert.Equal(27, schet)
                Assert.StartsWith("frmEnd", Shown.Last())
                Assert.True(f.Label14.Visible)
                Assert.True(f.MenuItem3.Enabled)
                Assert.False(f.ListBox1.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub What_game_matches_the_typed_words_and_ends_after_ten_texts()
        Run(Sub()
                Dim f As MainForm = StartOn(Three)
                Answer = "Иван"
                Begin(f, 0, 0, 1, 0)
                Assert.True(f.TextBox1.Visible)
                Assert.False(f.ListBox1.Visible)
                f.btnOtvet.PerformClick()
                Assert.Contains("Правильный ответ", Shown.Last())
                For i As Integer = 2 To 10
                    f.TextBox1.Text = bibGen.txt
                    f.btnOtvet.PerformClick()
                Next
                Assert.Equal(27, schet)
                Assert.StartsWith("frmEnd", Shown.Last())
                Assert.True(f.Label14.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub Until_all_guessed_counts_attempts_and_removes_guessed_verses()
        Run(Sub()
                Dim f As MainForm = StartOn(Three)
                Answer = "Иван"
                Begin(f, 0, 1, 0)
                Assert.False(f.MenuItem6.Enabled)
                Assert.Equal(3, kol_txt)
                Pick(f, 66, 1, 1)
                Assert.Equal(3, BookSet.Length)
                Dim guessed As bibtext = bibGen
                PickRight(f)
                Assert.Equal(2, BookSet.Length)
                Assert.DoesNotContain(BookSet, Function(v) v.txt = guessed.txt)
                PickRight(f)
                PickRight(f)
                Assert.Equal(4, txt_num)
                Assert.Equal(3, schet)
                Assert.StartsWith("frmEnd", Shown.Last())
                Assert.True(f.Label14.Visible)

                Begin(f, 0, 1, 1)
                For i As Integer = 1 To 3
                    f.TextBox1.Text = bibGen.txt
                    f.btnOtvet.PerformClick()
                Next
                Assert.StartsWith("frmEnd", Shown.Last())
            End Sub)
    End Sub

    <Fact>
    Public Sub Training_asks_no_name_and_repeats_a_remembered_verse()
        Run(Sub()
                Dim f As MainForm = StartOn(Three)
                Begin(f, 1, -1, 0)
                Assert.False(f.Label8.Visible)
                Assert.True(f.chbZakrepl.Visible)
                Dim remembered As bibtext = bibGen
                OnDialog = Sub(d)
                               If TypeOf d Is ResultForm AndAlso Shown.Count = 0 Then
                                   CType(d, ResultForm).Check1.CheckState = CheckState.Checked
                               End If
                           End Sub
                For i As Integer = 1 To 4
                    Pick(f, 66, 1, 1)
                Next
                Assert.Equal(remembered.txt, bibGen.txt)
                Assert.True(f.chbZakrepl.Checked)
                GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f.chbZakrepl, {EventArgs.Empty})
                Assert.False(f.chbZakrepl.Checked)
                Assert.False(zakrepl)
                Assert.DoesNotContain(Shown, Function(s) Not s.StartsWith("ResultForm"))
            End Sub)
    End Sub

    <Fact>
    Public Sub End_returns_to_mode_selection()
        Run(Sub()
                Dim f As MainForm = StartOn(Three)
                Begin(f, 1, -1, 0)
                f.MenuItem7.PerformClick()
                Assert.True(f.Label14.Visible)
                Assert.False(f.ListBox1.Visible)
                Assert.False(f.btnOtvet.Visible)
                Assert.True(f.MenuItem2.Enabled And f.MenuItem3.Enabled And f.MenuItem5.Enabled And f.MenuItem11.Enabled)
                Assert.False(f.MenuItem4.Enabled Or f.MenuItem6.Enabled Or f.MenuItem7.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub Resize_stretches_the_lists_in_a_game_and_centres_the_picture_between_games()
        Run(Sub()
                Dim f As MainForm = StartOn(Three)
                Begin(f, 1, -1, 0)
                f.Height = 700
                Assert.Equal(f.Height - 160, f.ListBox1.Height)
                Assert.Equal(f.Height - 100, f.btnOtvet.Top)
                Assert.True(f.ListBox1.Height > 500)
                f.MenuItem7.PerformClick()
                f.Width = 900
                Assert.Equal(450, f.PictureBox1.Left + f.PictureBox1.Width \ 2)
            End Sub)
    End Sub
End Class
