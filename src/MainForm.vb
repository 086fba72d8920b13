' A Windows Forms quiz on Bible verses. Either it shows a verse text and the player picks book,
' chapter and verse in three lists, or it shows a reference and the player types the words. Load
' reads per-book chapter and verse counts into nomera and lists the .nab sets. MenuItem2_Click
' sets the mode flags game, game_obych and vsp_ssyl from the menus and calls InitGame, which fills
' BookSet from the chosen set and asks the first question through gen_txt or gen_ssyl. Each answer
' goes through btnOtvet_Click to otv_ssyl or otv_text, which score it into schet, show
' ResultWindow, and then either end through frmEnd and MenuItem7 or ask again. All of these share
' module-level state: BookSet, bibGen, bibRem, zakrepl, povt, schet, txt_num and kol_txt.
Option Compare Text
Option Explicit On
Public Class MainForm
    Dim nab_name As String 'название набора
    ''' <summary>
    ''' Read buffer shared by InitGame and the Load handler; each uses it only between its own
    ''' FileOpen and FileClose.
    ''' </summary>
    Dim textline As String 'линия для чтения из файла
    ''' <summary>
    ''' Scratch point reused by every layout step; each use sets both X and Y before assigning a
    ''' Location.
    ''' </summary>
    Dim t As Point ' объявляется переменная координат точки
    ''' <summary>
    ''' Form opacity during the fade-in; Timer1_Tick raises it until it passes 1.
    ''' </summary>
    Dim tick As Double

    Sub InitGame()
        ' BookSet is replaced, not appended to, so a new game never keeps verses removed or
        ' reordered by the previous one.
        ReDim BookSet(kol_str(CurrentBookSet & ".nab") - 2) 'Перезадать размер основного массива под 
        'размер открываемого файла минус заголовок и конец файла
        FileOpen(1, CurrentBookSet & ".nab", OpenMode.Input)
        LineInput(1) 'пропустить заголовок
        Dim i As Int16 = 0
        ' i starts at 0, so the first verse after the skipped header lands in BookSet(0); each
        ' line is parsed by fnTobib into one entry.
        While Not EOF(1) 'цикл до конца файла
            textline = LineInput(1)
            BookSet(i) = fnTobib(textline)
            i += 1
        End While
        FileClose(1)

        ' Indexes 0, 1 and 2 give fixed question counts. MenuItem6 shows -1 when training or the
        ' second MenuItem4 choice has cleared it. In that case the target becomes the number of
        ' loaded verses, e.g. 25 for a 25-verse set, and otv_ssyl then ends when schet reaches 25.
        ' This Select overrides any kol_txt set earlier by MenuItem2_Click.
        Select Case MenuItem6.SelectedIndex
            Case 0
                kol_txt = 10
            Case 1
                kol_txt = 20
            Case 2
                kol_txt = 50
            Case -1
                If game_obych Then
                    kol_txt = 10000
                Else
                    kol_txt = CType(BookSet.Length, Short)
                End If
        End Select
        MenuItem2.Enabled = False  'нельзя изменить режим игры
        MenuItem3.Enabled = False  'нельзя изменить режим игры
        MenuItem4.Enabled = False  'нельзя изменить режим игры
        MenuItem5.Enabled = False  'нельзя изменить режим игры
        MenuItem6.Enabled = False  'нельзя изменить режим игры
        MenuItem7.Enabled = True  'можно закончить
        ' MenuItem3.Enabled being False also tells resize1 that a game is running.
        MenuItem11.Enabled = False
        MenuItem17.Enabled = False

        Label16.Text = gamer
        ' Reference lists show only when the verse text is shown, and the typing box only when a
        ' reference is shown. Label7, the maximum score, appears only in the normal scored game;
        ' the repeat checkbox appears only outside a game.
        Label1.Visible = True 'текст
        Label2.Visible = game 'угадано
        Label3.Visible = game 'счет
        Label4.Visible = game 'number 
        Label5.Visible = True 'найдите текст
        Label6.Visible = game 'txt_num 
        Label7.Visible = game And game_obych '/3*txt_num1 
        Label8.Visible = game 'schet
        Label9.Visible = vsp_ssyl 'найдите стих
        Label10.Visible = vsp_ssyl 'найдите стих с 
        Label11.Visible = vsp_ssyl '- по 20
        Label12.Visible = True 'книги
        Label13.Visible = True 'название текущего набора
        Label13.Text = CurrentBookSet
        Label14.Visible = False 'выберите режим игры
        Label15.Visible = game 'кнопка ответа
        Label16.Visible = game 'имя игрока
        btnOtvet.Visible = True 'кнопка ответа
        ListBox1.Visible = vsp_ssyl 'Listbox1
        ListBox2.Visible = vsp_ssyl 'Listbox2
        ListBox3.Visible = vsp_ssyl 'Listbox3
        TextBox1.Visible = Not vsp_ssyl
        chbZakrepl.Visible = Not game
        chbZakrepl.Enabled = False

        If vsp_ssyl Then
            Label1.Width = 424
            Label1.BackColor = ColorTranslator.FromOle(RGB(255, 224, 192))
            Label1.BorderStyle = BorderStyle.Fixed3D
            Label1.Font = New Font("Arial", 12, FontStyle.Regular)
            Label1.TextAlign = ContentAlignment.TopLeft

            Label5.Width = 424
            Label5.Text = "Укажите, где записаны эти слова:"
        Else
            Label1.Width = 345
            Label1.BackColor = ColorTranslator.FromOle(RGB(255, 192, 128))
            Label1.BorderStyle = BorderStyle.None
            Label1.Font = New Font("Comic Sans Ms", 14, FontStyle.Regular)
            Label1.TextAlign = ContentAlignment.MiddleCenter

            Label5.Width = 345
            Label5.Text = "Что написано в этом библейском тексте?"
        End If
        ' Label4, Label6 and Label8 swap places because the captions differ. In the scored game
        ' the first row reads text number of kol_txt and Label8 holds the score below. In the
        ' other modes Label8 (guessed count, which is schet) sits in the first row and Label4
        ' (attempt number) in the second.
        If game_obych Then
            Label2.Text = "Текст           из "
            Label3.Text = "Счет:         баллов из"
            t.X = 227
            t.Y = 429
            Label4.Location = t
            t.X = 319
            t.Y = 429
            Label6.Location = t
            t.X = 218
            t.Y = 485
            Label8.Location = t
        Else

            Label2.Text = "Угадано           из"
            Label3.Text = "Попытка №"
            t.X = 250
            t.Y = 429
            Label8.Location = t 'счет
            t.X = 340
            t.Y = 429
            Label6.Location = t
            t.X = 280
            t.Y = 485
            Label4.Location = t 'номер
        End If
        ' Counters restart for every game; povt is left as it is and only matters once zakrepl is
        ' set again.
        Label7.Text = "0"
        Label8.Text = "0"
        schet = 0
        txt_num = 0
        zakrepl = False
        tick = 0
        ' resize1 runs after MenuItem3 was disabled above, so it takes the in-game layout branch.
        resize1()
        ' A change of index raises SelectedIndexChanged, which refills ListBox2 and, through it,
        ' ListBox3 for the first book.
        ListBox1.SelectedIndex = 0
        If vsp_ssyl Then
            gen_txt()
        Else
            gen_ssyl()
        End If
    End Sub

    Private Sub glavn1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim files() As String
        Dim i, j As Integer
        Dim ar As Integer

        FileOpen(1, "bib_gl_txt.vsv", OpenMode.Input)
        i = 1
        Do
            textline = LineInput(1)
            j = 0
            While InStr(1, textline, ",", CompareMethod.Text) <> 0
                ' Val turns a non-numeric field into 0.
                nomera(i, j) = CType(Val(Mid(textline, 1, InStr(1, textline, ",", CompareMethod.Text) - 1)), Short)
                textline = Mid(textline, InStr(1, textline, ",", CompareMethod.Text) + 1)
                j += 1
            End While
            nomera(i, j) = CType(Val(textline), Short)

            i += 1
        Loop Until EOF(1)
        FileClose(1)

        'Заполнение списка наборов из папки с программой
        MenuItem11.Items.Clear()
        ' Only sets in the current working directory are found; nabs keeps the same order as the
        ' menu items, which MenuItem11_SelectedIndexChanged relies on.
        files = System.IO.Directory.GetFiles(System.IO.Directory.GetCurrentDirectory, "*.nab")
        ReDim Preserve nabs(files.Length - 1)
        For ar = 0 To files.Length - 1
            nabs(ar) = System.IO.Path.GetFileNameWithoutExtension(files(ar))
            MenuItem11.Items.Add(nabs(ar))
        Next
        ' With no sets, the player must name a new one. An empty name ends the program through
        ' End.
        If files.Length = 0 Then
            MsgBox("Пользовательские наборы отсутствуют." & vbLf & "Будет создан новый набор стихов", MsgBoxStyle.Exclamation, "Наборы текстов")
            Dim nNewName As String = InputBox("Введите название набора, которое будет отображаться в игре", "Новый набор")
            If nNewName <> "" Then
                If System.IO.File.Exists(nNewName & ".nab") = True Then
                    MsgBox("Файл с таким именем уже имеется " & vbLf & "выберите другое имя.", MsgBoxStyle.Exclamation, "Ошибка!")
                Else
                    ' Writes the header line, which InitGame skips, and one verse line, so the new
                    ' set loads with exactly one verse.
                    FileOpen(3, nNewName & ".nab", OpenMode.Output, OpenAccess.Write)
                    PrintLine(3, "0%0^0-0_" & nNewName & ":---,1000;---,1000;---,0;---,0;---,0;---,0;---,0;---,0;") 'пишем в 1-ю строку файла, где содержится имя набора
                    PrintLine(3, "1%1^1-1_В начале сотворил Бог небо и землю.") 'пишем в первую строку набора
                    FileClose(3)
                    ReDim nabs(0)
                    nabs(0) = nNewName
                    MenuItem11.Items.Add(nNewName)
                End If
            Else
                End
            End If
        End If
        ' These assignments raise the change handlers. MenuItem11 sets CurrentBookSet, and
        ' MenuItem3 and MenuItem4 set the selection and enabled state of their dependent menus.
        MenuItem11.SelectedIndex = 0
        MenuItem3.SelectedIndex = 0
        MenuItem4.SelectedIndex = 0
        MenuItem5.SelectedIndex = 0
        MenuItem6.SelectedIndex = 0

        ' Starts the fade-in driven by tick; the form opens with whatever opacity it was designed
        ' with until the first tick.
        Timer1.Enabled = True
        Timer1.Start()
        Label14.Visible = True
        ' The tray option is stored as "0" or "1". A default of "0" is written on first run, so
        ' the numeric comparison below always has a stored value to convert.
        If GetSetting("Remember_all", "Settings", "tray", "") = "" Then
            SaveSetting("Remember_all", "Settings", "tray", "0")
        End If
        If GetSetting("Remember_all", "Settings", "tray", "") = 1 Then
            MenuItem18.Checked = True
        End If
    End Sub

    Private Sub glavn_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Hides the tray icon so it does not stay in the notification area after the form closes.
        NotifyIcon1.Visible = False
        If MenuItem18.Checked = True Then
            SaveSetting("Remember_all", "Settings", "tray", "1")
        Else : SaveSetting("Remember_all", "Settings", "tray", "0")
        End If
    End Sub

    ''' <summary>
    ''' Focusing the list under the pointer lets it take wheel and keyboard input without a click;
    ''' ListBox2 and ListBox3 do the same.
    ''' </summary>
    Private Sub ListBox1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.MouseEnter
        ListBox1.Focus()
    End Sub

    Public Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Dim i As Short
        ListBox2.Items.Clear()
        ' nomera rows start at 1, so the zero-based book index is shifted by one. Column 0 of that
        ' row is the chapter count.
        For i = 1 To nomera(ListBox1.SelectedIndex + 1, 0)
            ListBox2.Items.Add(i)
        Next
        ' Selecting the first chapter raises listbox2_SelectedIndexChanged, which fills ListBox3
        ' with that chapter's verse numbers.
        ListBox2.SelectedIndex = 0
    End Sub

    Private Sub ListBox2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.MouseEnter
        ListBox2.Focus()
    End Sub

    Public Sub listbox2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        Dim j As Integer
        ListBox3.Items.Clear()
        ' Column n of the book's row holds the verse count of chapter n, e.g. nomera(book, 2) = 20
        ' lists verses 1 to 20.
        For j = 1 To nomera(ListBox1.SelectedIndex + 1, ListBox2.SelectedIndex + 1)
            ListBox3.Items.Add(j)
        Next
        ListBox3.SelectedIndex = 0
    End Sub

    Private Sub chbZakrepl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbZakrepl.Click
        ' When the box reads checked, it is cleared and disabled and zakrepl is turned off. That
        ' stops gen_txt and gen_ssyl from returning to bibRem.
        If chbZakrepl.Checked = True Then
            chbZakrepl.Checked = False
            chbZakrepl.Enabled = False
            zakrepl = False
        End If
    End Sub

    Public Sub gen_txt()
        ' When povt reaches 0, the remembered verse bibRem is shown again and the countdown
        ' restarts at 4. Each answer lowers povt by 1 before this call, so three random verses
        ' come between repeats. A remembered verse that was guessed has left BookSet and is not
        ' repeated; otherwise its index is kept for otv_ssyl as for a random one.
        If zakrepl And povt = 0 And Array.IndexOf(BookSet, bibRem) >= 0 Then
            bibGen = bibRem
            num_gen_txt = CShort(Array.IndexOf(BookSet, bibRem))
            Label1.Text = bibGen.txt
            povt = 4
        Else
            Dim t As Short
            Randomize()
            ' Int(Rnd() * Length) gives 0 to Length-1. For 25 verses, Rnd() = 0.999 gives 24.
            t = CShort(Int(Rnd() * BookSet.Length))
            ' The index is kept so otv_ssyl can remove this exact entry from BookSet after a full
            ' hit in the non-scored modes.
            num_gen_txt = t
            bibGen = BookSet(t)
            Label1.Text = bibGen.txt
        End If
        ' txt_num counts questions asked; otv_ssyl and otv_text compare it with kol_txt to end the
        ' scored game.
        txt_num += 1
        Label4.Text = CType(txt_num, String)
        Label6.Text = CType(kol_txt, String)
    End Sub

    Public Sub gen_ssyl()
        Dim t As Short
        TextBox1.Text = ""

        ' otv_text never removes verses from BookSet, so bibRem is reused here without looking it
        ' up.
        If zakrepl And povt = 0 Then
            bibGen = bibRem
            ' A single verse shows as Book 2:3. A range with ntxt_n = 3 and ntxt_k = 5 shows as
            ' Book 2:3-5.
            If bibGen.ntxt_n = bibGen.ntxt_k Then
                Label1.Text = bibGen.Book & " " & CStr(bibGen.nGl) & ":" & CStr(bibGen.ntxt_n)
            Else
                Label1.Text = bibGen.Book & " " & CStr(bibGen.nGl) & ":" & CStr(bibGen.ntxt_n) & "-" & CStr(bibGen.ntxt_k)
            End If
            povt = 4
        Else
            Randomize()
            t = CShort(Int(Rnd() * BookSet.Length))
            bibGen = BookSet(t)
            If bibGen.ntxt_n = bibGen.ntxt_k Then
                Label1.Text = bibGen.Book & " " & CStr(bibGen.nGl) & ":" & CStr(bibGen.ntxt_n)
            Else
                Label1.Text = bibGen.Book & " " & CStr(bibGen.nGl) & ":" & CStr(bibGen.ntxt_n) & "-" & CStr(bibGen.ntxt_k)
            End If
        End If
        txt_num += 1
        Label4.Text = CType(txt_num, String)
        Label6.Text = CType(kol_txt, String)
    End Sub

    Private Sub btnOtvet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOtvet.Click
        If vsp_ssyl Then
            otv_ssyl()
        Else
            otv_text()
        End If
    End Sub

    Public Sub otv_ssyl()
        '#################Oтвет на вопрос "Где написано"###############################################
        AnswerText.nBook = CType(ListBox1.SelectedIndex + 1, Short)
        AnswerText.nGl = CType(ListBox2.SelectedIndex + 1, Short)
        AnswerText.ntxt_n = CType(ListBox3.SelectedIndex + 1, Short)
        ' The player picks one verse, so start and end are the same; a hit needs it to fall inside
        ' the verse range of bibGen.
        AnswerText.ntxt_k = CType(ListBox3.SelectedIndex + 1, Short)

        ' Points build up from the top level down: 1 for the right book, 2 for the right chapter
        ' as well, and 3 for a verse inside the range. For bibGen chapter 5 verses 3 to 5, verse 4
        ' scores 3 and verse 6 scores 2; a wrong book scores 0 whatever else matches.
        ocenka = 0
        If AnswerText.nBook = bibGen.nBook Then
            If AnswerText.nGl = bibGen.nGl Then
                If AnswerText.ntxt_n >= bibGen.ntxt_n And AnswerText.ntxt_n <= bibGen.ntxt_k Then
                    ocenka = 3
                Else : ocenka = 2
                End If
            Else : ocenka = 1
            End If
        Else : ocenka = 0
        End If
        ' Outside the scored game, only a full hit counts, as 1 point; anything less counts 0.
        If Not game_obych Then
            If ocenka = 3 Then
                ocenka = 1
                ' The guessed entry is marked with nBook 77 and the array is shrunk by one.
                ' Removal therefore depends on sortmass leaving that marked entry in the last
                ' slot. Every later random pick then draws only from unguessed verses.
                BookSet(num_gen_txt).nBook = 77
                sortmass(BookSet) 'Сортировка простым перебором
                ReDim Preserve BookSet(BookSet.Length - 2)
            Else : ocenka = 0
            End If
        End If
        ' The lists are painted red before the modal ResultWindow opens, so the player sees which
        ' parts were wrong while it is shown.
        ShowMistakeHighlights(ocenka)
        schet += ocenka
        ResultWindow.ShowDialog()
        ' zakrepl is read only after the dialog closes.
        chbZakrepl.Checked = zakrepl
        ' Colours are restored after the dialog closes, so the red marking lasts only while
        ' ResultWindow is open.
        ListBox1.BackColor = ColorTranslator.FromOle(RGB(255, 224, 192))
        ListBox2.BackColor = ColorTranslator.FromOle(RGB(255, 224, 192))
        ListBox3.BackColor = ColorTranslator.FromOle(RGB(255, 224, 192))

        Label8.Text = CStr(schet)
        ' The maximum possible score is 3 per question asked, e.g. 4 questions gives 12.
        Label7.Text = CType((txt_num * 3), String)
        If game_obych Then
            Label3.Text = "Счет:          " & ballok(CType(schet, String)) & " из"
        Else : Label3.Text = "Попытка №"
        End If
        ' The normal scored mode ends after kol_txt texts. The "until all guessed" mode and the
        ' training end when the points reach kol_txt, which is the verse count, since each hit is
        ' 1 point and removes its verse.
        If (txt_num = kol_txt And game_obych And game) Or (schet = kol_txt And game_obych = False) Then
            frmEnd.ShowDialog()
            ' Running the end-game menu item restores the menus and hides the game controls.
            MenuItem7.PerformClick()
        Else
            ' Each answer counts down povt while the checkbox is on; gen_txt repeats bibRem when
            ' povt reaches 0.
            If zakrepl Then
                povt -= 1
                chbZakrepl.Enabled = True
                chbZakrepl.Checked = True
            End If
            gen_txt()
        End If

    End Sub

    Public Sub otv_text()
        '###############Ответ на вопрос "Что написано"###############################################
        Dim i, j As Integer
        ' The verse and the typed answer are both normalised the same way. Only spaces, code 184
        ' and codes above 191 are kept; digits, punctuation and ASCII letters are dropped. Codes
        ' 192 to 223 are moved up by 32, so a code 200 character becomes code 232 and two letters
        ' 32 apart compare equal.
        Dim text1 As String = bibGen.txt
        Dim text2 As String = ""
        Dim y, y1 As Short
        Dim ar(), arr1() As String
        For i = 1 To bibGen.txt.Length
            If Asc(Mid(text1, i, 1)) > 191 Or Asc(Mid(text1, i, 1)) = 32 Or Asc(Mid(text1, i, 1)) = 184 Then
                If Asc(Mid(text1, i, 1)) > 191 And Asc(Mid(text1, i, 1)) < 224 Then
                    text2 = text2 & Chr(Asc(Mid(text1, i, 1)) + 32)
                Else
                    text2 = text2 & Mid(text1, i, 1)
                End If
            End If
        Next
        text1 = Trim(text2)

        ' Words are cut at each space and the rest is trimmed, so runs of spaces do not create
        ' empty words. For example, "a  b c" gives {"a","b","c"}. An empty text gives one empty
        ' word.
        j = 0
        While InStr(text1, " ", CompareMethod.Text) <> 0
            ReDim Preserve ar(j)
            ar(j) = Mid(text1, 1, InStr(text1, " ", CompareMethod.Text) - 1)
            text1 = Trim(Mid(text1, InStr(text1, " ", CompareMethod.Text) + 1))
            j += 1
        End While

        ReDim Preserve ar(j)
        ar(j) = text1

        ' The typed answer goes through the same normalisation and splitting into arr1.
        text1 = TextBox1.Text

        text2 = ""
        For i = 1 To TextBox1.Text.Length
            If Asc(Mid(text1, i, 1)) > 191 Or Asc(Mid(text1, i, 1)) = 32 Or Asc(Mid(text1, i, 1)) = 184 Then
                If Asc(Mid(text1, i, 1)) > 191 And Asc(Mid(text1, i, 1)) < 224 Then
                    text2 = text2 & Chr(Asc(Mid(text1, i, 1)) + 32)
                Else
                    text2 = text2 & Mid(text1, i, 1)
                End If
            End If
        Next
        text1 = Trim(text2)

        j = 0
        While InStr(text1, " ", CompareMethod.Text) <> 0
            ReDim Preserve arr1(j)
            arr1(j) = Mid(text1, 1, InStr(text1, " ", CompareMethod.Text) - 1)
            text1 = Trim(Mid(text1, InStr(text1, " ", CompareMethod.Text) + 1))
            j += 1
        End While

        ReDim Preserve arr1(j)
        arr1(j) = text1

        ' Each typed word is matched with at most one unused equal word of the verse, and both are
        ' blanked once matched. Verse "x y x" against answer "x x z" gives k = 2. k starts at 0 on
        ' each call.
        ocenka = 0
        Dim k As Short
        For y = 0 To CType(arr1.Length - 1, Short)
            If arr1(y) <> "" Then
                For y1 = 0 To CType(ar.Length - 1, Short)
                    ' Option Compare Text makes this equality ignore case by text comparison
                    ' rules.
                    If arr1(y) = ar(y1) And ar(y1) <> "" Then
                        k += 1
                        arr1(y) = ""
                        ar(y1) = ""
                    End If
                Next
            End If
        Next
        ' Verses longer than 7 words use fixed counts: more than 7 matches scores 3, 5 or more
        ' scores 2, 2 or more scores 1. Outside the scored game, only the top band gives 1 point.
        If ar.Length > 7 Then
            If k > 7 Then
                If game_obych Then
                    ocenka = 3
                Else
                    ocenka = 1
                End If
            ElseIf k >= 5 Then
                If game_obych Then
                    ocenka = 2
                Else
                    ocenka = 0
                End If
            ElseIf k >= 2 Then
                If game_obych Then
                    ocenka = 1
                Else
                    ocenka = 0
                End If
            End If
        Else
            ' Short verses are scored against their own length: all words give 3 and at least half
            ' give 2. For a 6-word verse, k = 3 gives 2 and k = 6 gives 3.
            If k = ar.Length Then
                If game_obych Then
                    ocenka = 3
                Else
                    ocenka = 1
                End If
            ElseIf k >= ar.Length / 2 Then
                If game_obych Then
                    ocenka = 2
                Else
                    ocenka = 0
                End If
            ElseIf k >= 1 Then
                If game_obych Then
                    ocenka = 1
                Else
                    ocenka = 0
                End If
            End If
        End If
        schet += ocenka

        ResultWindow.ShowDialog()
        chbZakrepl.Checked = zakrepl
        Label8.Text = CStr(schet)
        Label7.Text = CType((txt_num * 3), String)

        ' Outside the scored game, answers are not removed here, so schet counts full matches.
        ' Play ends when they reach kol_txt, and only when game is set; training runs until it is
        ' ended from the menu.
        If (game_obych And txt_num = kol_txt And game) Or (Not game_obych And schet = kol_txt And game) Then
            frmEnd.ShowDialog()
            MenuItem7.PerformClick()
        Else
            If zakrepl Then
                povt -= 1
                chbZakrepl.Enabled = True
                chbZakrepl.Checked = True
            End If
            ' gen_ssyl clears TextBox1 first, and focus returns to it so the next answer can be
            ' typed at once.
            gen_ssyl()
            TextBox1.Focus()
        End If
    End Sub

    Public Sub ShowMistakeHighlights(ByRef score As Short)

        ' The scored game reddens lists from the verse list upward. Score 2 marks ListBox3, 1 also
        ' marks ListBox2, and 0 marks all three. Refresh repaints each one before ResultWindow
        ' blocks the form.
        If game_obych Then
            If score < 3 Then
                ListBox3.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
                ListBox3.Refresh()
            End If
            If score < 2 Then
                ListBox2.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
                ListBox2.Refresh()
            End If
            If score < 1 Then
                ListBox1.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
                ListBox1.Refresh()
            End If
        Else
            ' Here only a miss is marked, and all three lists turn red at once.
            If score = 0 Then
                ListBox3.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
                ListBox3.Refresh()
                ListBox2.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
                ListBox2.Refresh()
                ListBox1.BackColor = ColorTranslator.FromOle(RGB(255, 0, 0))
                ListBox1.Refresh()
            End If
        End If
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        MenuItem2.Enabled = True
        ' Index 0 of each menu selects game, the normal scored mode and the show-the-text question
        ' respectively; a cleared menu (-1) makes its flag False.
        game = MenuItem3.SelectedIndex = 0

        game_obych = MenuItem4.SelectedIndex = 0
        vsp_ssyl = MenuItem5.SelectedIndex = 0
        If game Then

            ' These values are set again by InitGame from the same menu, so its Select decides the
            ' final kol_txt.
            If MenuItem6.SelectedIndex = 0 Then kol_txt = 10
            If MenuItem6.SelectedIndex = 1 Then kol_txt = 20
            If MenuItem6.SelectedIndex = 2 Then kol_txt = 50
            gamer = InputBox("Имя игрока", "Введите своё имя")
            ' An empty name, including a cancelled prompt, means no game is started.
            If gamer <> "" Then
                InitGame()
            End If
        Else
            If game_obych Then
                kol_txt = 1000
            End If
            InitGame()
        End If
    End Sub

    Private Sub MenuItem3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.SelectedIndexChanged
        ' Training clears and disables both dependent menus, so game_obych becomes False and
        ' InitGame takes its -1 branch for kol_txt.
        If MenuItem3.SelectedIndex = 1 Then
            MenuItem4.SelectedIndex = -1
            MenuItem4.Enabled = False
            MenuItem6.SelectedIndex = -1
            MenuItem6.Enabled = False
        Else
            MenuItem4.SelectedIndex = 0
            MenuItem4.Enabled = True
            MenuItem6.SelectedIndex = 0
            MenuItem6.Enabled = True
        End If
    End Sub

    Private Sub MenuItem4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.SelectedIndexChanged
        ' The second mode clears the question-count menu, so InitGame sets kol_txt to the number
        ' of loaded verses.
        If MenuItem4.SelectedIndex = 1 Then

            MenuItem6.SelectedIndex = -1
            MenuItem6.Enabled = False

        Else
            MenuItem6.SelectedIndex = 0
            MenuItem6.Enabled = True
        End If
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        MenuItem2.Enabled = True
        MenuItem3.Enabled = True
        MenuItem5.Enabled = True
        If MenuItem3.SelectedIndex = 1 Then
            MenuItem4.Enabled = False  'нельзя изменить режим игры
            MenuItem6.Enabled = False  'нельзя изменить режим игры
        Else
            MenuItem4.Enabled = True
            MenuItem6.Enabled = True
        End If
        ' Reapplies the same dependencies as the MenuItem3 and MenuItem4 handlers, because
        ' InitGame disabled everything.
        If MenuItem4.Enabled Then
            If MenuItem4.SelectedIndex = 1 Then
                MenuItem6.Enabled = False  'нельзя изменить режим игры
            Else
                MenuItem6.Enabled = True
            End If
        End If
        MenuItem7.Enabled = False  'нельзя закончить
        MenuItem11.Enabled = True
        MenuItem17.Enabled = True

        Label1.Visible = False 'текст
        Label2.Visible = False 'угадано
        Label3.Visible = False 'счет
        Label4.Visible = False 'номер
        Label5.Visible = False 'найдите текст
        Label6.Visible = False 'txt_num
        Label7.Visible = False '/3*txt_num1
        Label8.Visible = False 'schet
        Label9.Visible = False 'найдите стих
        Label10.Visible = False 'найдите стих с
        Label11.Visible = False '- по 20
        Label12.Visible = False 'книги
        Label13.Visible = False 'б. тек.
        Label14.Visible = True  'выберите режим игры
        Label15.Visible = False 'кнопка ответа
        Label16.Visible = False 'имя игрока
        btnOtvet.Visible = False 'кнопка ответа
        ListBox1.Visible = False 'Listbox1
        ListBox2.Visible = False 'Listbox2
        ListBox3.Visible = False 'Listbox3
        chbZakrepl.Visible = False
        TextBox1.Visible = False
        ' MenuItem3 was re-enabled above, so resize1 takes the menu-screen branch and centres the
        ' picture and prompt.
        resize1()
    End Sub

    Private Sub MenuItem11_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.SelectedIndexChanged
        ' Works only while nabs and the menu items stay in the same order.
        CurrentBookSet = nabs(MenuItem11.SelectedIndex)
    End Sub

    Private Sub MenuItem17_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem17.Click
        red_txt.ShowDialog()
        ' After the editor closes, the menu is rebuilt from nabs. Selecting index 0 after Clear
        ' raises the change handler, so CurrentBookSet is reset to the first set.
        MenuItem11.Items.Clear()
        Dim i As Short
        For i = 0 To CType(nabs.Length - 1, Short)
            MenuItem11.Items.Add(nabs(i))
        Next
        MenuItem11.SelectedIndex = 0
    End Sub

    Private Sub MenuItem18_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem18.Click
        MenuItem18.Checked = Not MenuItem18.Checked
    End Sub

    Private Sub MenuItem20_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem20.Click
        Help.ShowHelp(Me, "help.chm")
    End Sub

    Private Sub MenuItem21_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem21.Click
        frmAbout1.ShowDialog()
    End Sub

    Private Sub MenuItem22_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem22.Click
        frmRec1.ShowDialog()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' 0.07 per tick reaches 1.05 on the 15th tick, which stops the timer with opacity fixed at
        ' 1.
        tick += 0.07
        Me.Opacity = tick
        Me.Refresh()
        If tick > 1 Then
            Me.Opacity = 1
            Timer1.Stop()
            Timer1.Enabled = False
        End If
    End Sub

    Private Sub glavn_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        resize1()
    End Sub

    Public Sub resize1()
        ' MenuItem3 is enabled only outside a game, so it selects between the centred menu screen
        ' and the in-game layout.
        If MenuItem3.Enabled Then
            t.X = CInt(Me.Size.Width / 2 - PictureBox1.Size.Width / 2)
            t.Y = CInt(Me.Size.Height / 2 - PictureBox1.Size.Height / 2 - 40)
            PictureBox1.Location = t

            t.X = CInt(Me.Size.Width / 2 - Label14.Size.Width / 2)
            t.Y += PictureBox1.Size.Height + 10
            Label14.Location = t
        Else
            ' In a game, the checkbox and answer button keep their X and follow the bottom edge,
            ' and the lists grow with the form. A 600-pixel-tall form gives lists 440 pixels high.
            t.X = 12
            t.Y = 320
            PictureBox1.Location = t

            t.X = chbZakrepl.Location.X
            t.Y = Me.Size.Height - 67
            chbZakrepl.Location = t

            t.X = btnOtvet.Location.X
            t.Y = Size.Height - 100
            btnOtvet.Location = t
            ListBox1.Height = Me.Height - 160
            ListBox2.Height = Me.Height - 160
            ListBox3.Height = Me.Height - 160
        End If
    End Sub

    Private Sub ContextMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextMenuItem1.Click
        Help.ShowHelp(Parent, "help.chm")
    End Sub

    Private Sub ContextMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextMenuItem2.Click
        frmRec1.ShowDialog()
    End Sub

    Private Sub ContextMenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextMenuItem3.Click
        ' Restores the form from the tray, reversing what WndProc does on minimise.
        ShowInTaskbar = True
        NotifyIcon1.Visible = False
        WindowState = FormWindowState.Normal
    End Sub
    Private Sub ContextMenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextMenuItem4.Click
        ' Closing goes through FormClosed, which removes the tray icon and saves the tray option.
        Close()
    End Sub
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        MyBase.WndProc(m)
        ' This matches WM_SYSCOMMAND with SC_MINIMIZE and runs after the base handler has
        ' processed it.
        If m.Msg = &H112 And m.WParam.ToInt32 = &HF020 Then
            ' With the tray option checked, minimising hides the taskbar button and shows the tray
            ' icon; unchecked, the window minimises to the taskbar as usual.
            ShowInTaskbar = Not MenuItem18.Checked
            NotifyIcon1.Visible = MenuItem18.Checked
        End If
    End Sub

    Private Sub ListBox3_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox3.MouseEnter
        ListBox3.Focus()
    End Sub

End Class
