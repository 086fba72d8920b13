' Holds the program's shared state and helpers. The forms and bibtext records are module-level
' instances that every form reads and writes, so results pass between forms through these fields
' rather than through parameters. fnTobib turns one encoded line into a bibtext record, and
' sortmass orders records by book, chapter and first verse. ReadRecords and kol_str read data
' files using fixed file numbers, and the four word functions pick the Russian noun form that
' agrees with a count. Option Compare Text makes string comparisons here case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On
Module Module1
    Public MainWindow As New MainForm
    Public dobav1 As New Dobav
    Public frmAbout1 As New frmabout
    Public red_txt As New frmRedtxt
    Public ResultWindow As New ResultForm
    Public frmRec1 As New frmRec
    Public End1 As New frmEnd
    ''' <summary>
    ''' The text currently being asked. ResultForm builds its answer from it and copies it into
    ''' bibRem when the player pins it.
    ''' </summary>
    Public bibGen As New bibtext
    Public AnswerText As New bibtext
    Public bibRem As New bibtext
    Public AddedText As New bibtext
    Public bibRed() As bibtext
    Public fileRed As String
    Public CurrentChapter As Integer
    Public CurrentCount As Integer
    Public CurrentTextNumber As Integer
    ''' <summary>
    ''' ResultForm sets this to 4 when the player ticks the box to pin a text.
    ''' </summary>
    Public povt As Short
    Public schet As Short
    Public txt_num As Short
    ''' <summary>
    ''' Score of the last answer. ResultForm treats 3 as correct and 2 as nearly correct, after
    ''' first tripling it when game_obych is False.
    ''' </summary>
    Public ocenka As Short
    Public kol_txt As Short
    Public zakrepl As Boolean 'запомненный текст bibRem повторяется
    Public nnab As Short
    Public nabs() As String
    Public num_gen_txt As Short 'переменная, содержащая номер сгенерированного текста
    Public game As Boolean 'игра/тренировка
    Public gamer As String 'имя игрока
    Public CurrentBookSet As String
    Public BookSet() As bibtext
    Public game_obych As Boolean
    Public nomera(66, 150) As Short
    ''' <summary>
    ''' When True, ResultForm shows the answer as a reference (book chapter:verse); when False it
    ''' shows the verse text itself.
    ''' </summary>
    Public vsp_ssyl As Boolean
    ''' <summary>
    ''' Parses a line of the form book%chapter^start-end_text, taking each number from just after
    ''' its marker. For example, "1%3^5-7_text" gives nBook 1, the name of the first book, nGl 3,
    ''' ntxt_n 5, ntxt_k 7 and txt "text". Val reads only the leading digits of each slice, so it
    ''' stops at the next marker.
    ''' </summary>
    Public Function fnTobib(ByVal str As String) As bibtext
        fnTobib.nBook = Val(str)
        ' Numbers outside 1 to 66 match no case and leave Book unassigned.
        Select Case fnTobib.nBook
            Case 1
                fnTobib.Book = "Бытие"
            Case 2
                fnTobib.Book = "Исход"
            Case 3
                fnTobib.Book = "Левит"
            Case 4
                fnTobib.Book = "Числа"
            Case 5
                fnTobib.Book = "Второзаконие"
            Case 6
                fnTobib.Book = "Иисуса Навина"
            Case 7
                fnTobib.Book = "Судьи"
            Case 8
                fnTobib.Book = "Руфь"
            Case 9
                fnTobib.Book = "1-я Царств"
            Case 10
                fnTobib.Book = "2-я Царств"
            Case 11
                fnTobib.Book = "3-я Царств"
            Case 12
                fnTobib.Book = "4-я Царств"
            Case 13
                fnTobib.Book = "1-я Паралипоменон"
            Case 14
                fnTobib.Book = "2-я Паралипоменон"
            Case 15
                fnTobib.Book = "Ездра"
            Case 16
                fnTobib.Book = "Неемия"
            Case 17
                fnTobib.Book = "Есфирь"
            Case 18
                fnTobib.Book = "Иов"
            Case 19
                fnTobib.Book = "Псалтирь"
            Case 20
                fnTobib.Book = "Притчи"
            Case 21
                fnTobib.Book = "Екклесиаст"
            Case 22
                fnTobib.Book = "Песня песней"
            Case 23
                fnTobib.Book = "Исайя"
            Case 24
                fnTobib.Book = "Иеремия"
            Case 25
                fnTobib.Book = "Плач Иеремии"
            Case 26
                fnTobib.Book = "Иезекииль"
            Case 27
                fnTobib.Book = "Даниил"
            Case 28
                fnTobib.Book = "Осия"
            Case 29
                fnTobib.Book = "Иоиль"
            Case 30
                fnTobib.Book = "Амос"
            Case 31
                fnTobib.Book = "Авдий"
            Case 32
                fnTobib.Book = "Иона"
            Case 33
                fnTobib.Book = "Михей"
            Case 34
                fnTobib.Book = "Наум"
            Case 35
                fnTobib.Book = "Аввакум"
            Case 36
                fnTobib.Book = "Софония"
            Case 37
                fnTobib.Book = "Аггей"
            Case 38
                fnTobib.Book = "Захария"
            Case 39
                fnTobib.Book = "Малахия"
            Case 40
                fnTobib.Book = "Евангелие от Матфея"
            Case 41
                fnTobib.Book = "Евангелие от Марка"
            Case 42
                fnTobib.Book = "Евангелие от Луки"
            Case 43
                fnTobib.Book = "Евангелие от Иоанна"
            Case 44
                fnTobib.Book = "Деяния апостолов"
            Case 45
                fnTobib.Book = "Иакова"
            Case 46
                fnTobib.Book = "1-е Петра"
            Case 47
                fnTobib.Book = "2-е Петра"
            Case 48
                fnTobib.Book = "1-е Иоанна"
            Case 49
                fnTobib.Book = "2-е Иоанна"
            Case 50
                fnTobib.Book = "3-е Иоанна"
            Case 51
                fnTobib.Book = "Иуда"
            Case 52
                fnTobib.Book = "Римлянам"
            Case 53
                fnTobib.Book = "1-е Коринфянам"
            Case 54
                fnTobib.Book = "2-е Коринфянам"
            Case 55
                fnTobib.Book = "Галатам"
            Case 56
                fnTobib.Book = "Ефесянам"
            Case 57
                fnTobib.Book = "Филиппийцам"
            Case 58
                fnTobib.Book = "Колоссянам"
            Case 59
                fnTobib.Book = "1-е Фессалоникийцам"
            Case 60
                fnTobib.Book = "2-е Фессалоникийцам"
            Case 61
                fnTobib.Book = "1-е Тимофею"
            Case 62
                fnTobib.Book = "2-е Тимофею"
            Case 63
                fnTobib.Book = "Титу"
            Case 64
                fnTobib.Book = "Филимону"
            Case 65
                fnTobib.Book = "Евреям"
            Case 66
                fnTobib.Book = "Откровение"
        End Select
        ' InStr returns 0 when a marker is missing, so Mid then starts at 1 and the field is read
        ' from the front of the line, which gives the book number again.
        fnTobib.nGl = Int(Val(Mid(str, InStr(1, str, "%", vbTextCompare) + 1)))
        fnTobib.ntxt_n = Int(Val(Mid(str, InStr(1, str, "^", vbTextCompare) + 1)))
        fnTobib.ntxt_k = Int(Val(Mid(str, InStr(1, str, "-", vbTextCompare) + 1)))
        fnTobib.txt = Mid(str, InStr(1, str, "_", vbTextCompare) + 1)
    End Function
    ''' <summary>
    ''' Counts lines by reading the file to its end. It uses file number 11, so that number must not
    ''' already be open, and the file must exist.
    ''' </summary>
    Public Function kol_str(ByVal fname As String) As Short
        kol_str = 0
        FileOpen(11, fname, OpenMode.Input)
        Do Until EOF(11)
            LineInput(11)
            kol_str = kol_str + 1
        Loop
        FileClose(11)
    End Function
    ''' <summary>
    ''' The records of a set: its header (line 1 of the file) after the ":", split at ";" into the
    ''' eight "name,value" pairs and an empty rest.
    ''' </summary>
    Public Function ReadRecords(ByVal nab As String) As String()
        ' File number 12 is opened and closed around a single read, so only the first line is ever
        ' used. If the line has no ':', InStr gives 0 and the whole line is split.
        Dim header As String
        FileOpen(12, nab & ".nab", OpenMode.Input)
        header = LineInput(12)
        FileClose(12)
        ReadRecords = Split(Mid(header, InStr(1, header, ":") + 1), ";")
    End Function
    ''' <summary>
    ''' Sorts in place, ascending, by the key nBook*1000000 + nGl*1000 + ntxt_n. For example, book
    ''' 40, chapter 5, verse 12 gives 40005012, which sorts after every verse of chapter 4. The key
    ''' keeps this order only while chapter and verse stay below 1000, and ntxt_k plays no part. For
    ''' each f, every earlier slot with a larger key is swapped with slot f, which leaves positions
    ''' 0 to f ordered after each pass.
    ''' </summary>
    Public Sub sortmass(ByRef bibi() As bibtext)
        Dim f, i As Short
        Dim fd As bibtext
        For f = 1 To bibi.Length - 1
            For i = 0 To f - 1
                If bibi(f).nBook * 1000000 + bibi(f).nGl * 1000 + bibi(f).ntxt_n < bibi(i).nBook * 1000000 + bibi(i).nGl * 1000 + bibi(i).ntxt_n Then
                    fd = bibi(f)
                    bibi(f) = bibi(i)
                    bibi(i) = fd
                End If
            Next i
        Next f
    End Sub
    ''' <summary>
    ''' Chooses the noun form for a count given as a digit string, following Russian agreement. Only
    ''' the last two digits matter, and 11 to 14 take the genitive plural. Otherwise the last digit
    ''' decides: 1 gives the singular, 2 to 4 the second form, and anything else the genitive
    ''' plural. For example, "112" becomes "12" and gives the plural, and "21" ends in 1 and gives
    ''' the singular.
    ''' </summary>
    Public Function ballok(ByVal kolvo As String) As String
        If Len(kolvo) >= 2 Then kolvo = Mid(kolvo, Len(kolvo) - 1)
        Select Case kolvo
            ' Option Strict Off lets the string be compared with these numbers by converting it,
            ' so "12" matches 12.
            Case 11, 12, 13, 14
                ballok = "баллов"
                Exit Function
        End Select
        ' Keeps only the last character, so "21" becomes "1". A one-character count such as "5" is
        ' unchanged.
        kolvo = Mid(kolvo, Len(kolvo))
        Select Case kolvo
            Case 1
                ballok = "балл"
            Case 2, 3, 4
                ballok = "балла"
            Case Else
                ballok = "баллов"
        End Select
    End Function
    ''' <summary>
    ''' Same rule as ballok, applied to the word for texts.
    ''' </summary>
    Public Function textov(ByVal kolvo As String) As String
        If Len(kolvo) >= 2 Then kolvo = Mid(kolvo, Len(kolvo) - 1)
        Select Case kolvo
            Case 11, 12, 13, 14
                textov = "текстов"
                Exit Function
        End Select
        kolvo = Mid(kolvo, Len(kolvo))
        Select Case kolvo
            Case 1
                textov = "текст"
            Case 2, 3, 4
                textov = "текста"
            Case Else
                textov = "текстов"
        End Select
    End Function
    ''' <summary>
    ''' Same rule, giving the nominative forms of the word for attempts.
    ''' </summary>
    Public Function popytok(ByVal kolvo As String) As String
        If Len(kolvo) >= 2 Then kolvo = Mid(kolvo, Len(kolvo) - 1)
        Select Case kolvo
            Case 11, 12, 13, 14
                popytok = "попыток"
                Exit Function
        End Select
        kolvo = Mid(kolvo, Len(kolvo))
        Select Case kolvo
            Case 1
                popytok = "попытка"
            Case 2, 3, 4
                popytok = "попытки"
            Case Else
                popytok = "попыток"
        End Select
    End Function
    ''' <summary>
    ''' Same rule, but the singular is the accusative form used after a verb. The forms for 2 to 4
    ''' and for the plural match popytok.
    ''' </summary>
    Public Function AttemptsAccusativeWord(ByVal kolvo As String) As String
        If Len(kolvo) >= 2 Then kolvo = Mid(kolvo, Len(kolvo) - 1)
        Select Case kolvo
            Case 11, 12, 13, 14
                AttemptsAccusativeWord = "попыток"
                Exit Function
        End Select
        kolvo = Mid(kolvo, Len(kolvo))
        Select Case kolvo
            Case 1
                AttemptsAccusativeWord = "попытку"
            Case 2, 3, 4
                AttemptsAccusativeWord = "попытки"
            Case Else
                AttemptsAccusativeWord = "попыток"
        End Select
    End Function

End Module
