''' <summary>
''' The set editor (frmRedtxt with Dobav), opened from the main window's Settings menu.
''' </summary>
Public Class EditorTests
    <Fact>
    Public Sub A_new_set_gets_the_added_verses_in_order_and_a_game_reads_them_back()
        Run(Sub()
                Dim f As MainForm = StartOn(Three)
                Dim verse As String() = Nothing
                OnDialog = Sub(d)
                               If TypeOf d Is Dobav Then
                                   Dim add As Dobav = CType(d, Dobav)
                                   add.ComboBox1.SelectedIndex = CInt(verse(0)) - 1
                                   add.ComboBox2.SelectedIndex = CInt(verse(1)) - 1
                                   add.ComboBox3.SelectedIndex = CInt(verse(2)) - 1
                                   add.ComboBox4.SelectedIndex = CInt(verse(3)) - 1
                                   Answer = verse(4)
                               End If
                           End Sub
                Hold = GetType(frmRedtxt)
                Dim listed As New List(Of String)
                f.BeginInvoke(Sub()
                                  Answer = "Новый"
                                  red_txt.Command3.PerformClick()
                                  verse = {"43", "3", "16", "18", "Ибо так возлюбил Бог мир"}
                                  red_txt.Command1.PerformClick()
                                  verse = {"1", "1", "2", "2", "Земля же была безвидна и пуста"}
                                  red_txt.Command1.PerformClick()
                                  red_txt.ListBox1.SelectedIndex = 0
                                  red_txt.Command2.PerformClick()
                                  listed.AddRange(red_txt.ListBox1.Items.Cast(Of String))
                                  red_txt.Close()
                              End Sub)
                f.MenuItem17.PerformClick()
                Assert.Equal({"Бытие 1:2  Земля же была безвидна и пуста", "Евангелие от Иоанна 3:16-18  Ибо так возлюбил Бог мир"}, listed)
                Assert.Equal({"0%0^0-0_Новый" & Header, "1%1^2-2_Земля же была безвидна и пуста", "43%3^16-18_Ибо так возлюбил Бог мир"}, File.ReadAllLines("Новый.nab"))
                Assert.Equal("Новый", nabs.Last())
                Assert.Equal(nabs, f.MenuItem11.Items.Cast(Of String))

                f.MenuItem11.SelectedIndex = nabs.Length - 1
                Begin(f, 1, -1, 0)
                Assert.Equal({"Бытие 1:2-2", "Евангелие от Иоанна 3:16-18"},
                             BookSet.Select(Function(v) v.Book & " " & v.nGl & ":" & v.ntxt_n & "-" & v.ntxt_k).OrderBy(Function(s) s))
            End Sub)
    End Sub
End Class
