Option Compare Text
Option Explicit On
Public Class frmRedtxt
    ''' <summary>
    ''' Lists the sets of nabs and shows the current one.
    ''' </summary>
    Private Sub frmRedtxt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboBox1.Items.Clear()
        ComboBox1.Items.AddRange(nabs)
        ComboBox1.SelectedIndex = Math.Max(Array.IndexOf(nabs, CurrentBookSet), 0)
    End Sub

    ''' <summary>
    ''' Reads the chosen set's verses into bibRed, in the order of sortmass.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        fileRed = nabs(ComboBox1.SelectedIndex) & ".nab"
        ReDim bibRed(kol_str(fileRed) - 2)
        FileOpen(1, fileRed, OpenMode.Input)
        LineInput(1) 'пропустить заголовок
        Dim i As Short = 0
        While Not EOF(1)
            bibRed(i) = fnTobib(LineInput(1))
            i += 1
        End While
        FileClose(1)
        sortmass(bibRed)
        ShowVerses()
    End Sub

    ''' <summary>
    ''' Lists bibRed, each verse as its reference and text.
    ''' </summary>
    Private Sub ShowVerses()
        ListBox1.Items.Clear()
        For Each v As bibtext In bibRed
            If v.ntxt_n = v.ntxt_k Then
                ListBox1.Items.Add(v.Book & " " & CStr(v.nGl) & ":" & CStr(v.ntxt_n) & "  " & v.txt)
            Else
                ListBox1.Items.Add(v.Book & " " & CStr(v.nGl) & ":" & CStr(v.ntxt_n) & "-" & CStr(v.ntxt_k) & "  " & v.txt)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes fileRed again: its header (line 1) as it was, then each verse of bibRed as
    ''' book%chapter^first-last_text.
    ''' </summary>
    Private Sub SaveSet()
        Dim header As String
        FileOpen(1, fileRed, OpenMode.Input)
        header = LineInput(1)
        FileClose(1)
        FileOpen(1, fileRed, OpenMode.Output)
        PrintLine(1, header)
        For Each v As bibtext In bibRed
            PrintLine(1, CStr(v.nBook) & "%" & CStr(v.nGl) & "^" & CStr(v.ntxt_n) & "-" & CStr(v.ntxt_k) & "_" & v.txt)
        Next
        FileClose(1)
        ShowVerses()
    End Sub

    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        ' Dobav fills AddedText and closes with OK; Cancel leaves the set as it was.
        If dobav1.ShowDialog() = DialogResult.OK Then
            ReDim Preserve bibRed(bibRed.Length)
            bibRed(bibRed.Length - 1) = AddedText
            sortmass(bibRed)
            SaveSet()
        End If
    End Sub

    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command2.Click
        Dim i As Integer
        If ListBox1.SelectedIndex = -1 Then Exit Sub
        For i = ListBox1.SelectedIndex To bibRed.Length - 2
            bibRed(i) = bibRed(i + 1)
        Next
        ReDim Preserve bibRed(bibRed.Length - 2)
        SaveSet()
    End Sub

    ''' <summary>
    ''' Makes a new set as the first start does: its header and Genesis 1:1.
    ''' </summary>
    Private Sub Command3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command3.Click
        Dim nNewName As String = InputBox("Введите название набора, которое будет отображаться в игре", "Новый набор")
        If nNewName = "" Then Exit Sub
        If System.IO.File.Exists(nNewName & ".nab") = True Then
            MsgBox("Файл с таким именем уже имеется " & vbLf & "выберите другое имя.", MsgBoxStyle.Exclamation, "Ошибка!")
            Exit Sub
        End If
        FileOpen(3, nNewName & ".nab", OpenMode.Output, OpenAccess.Write)
        PrintLine(3, "0%0^0-0_" & nNewName & ":---,1000;---,1000;---,0;---,0;---,0;---,0;---,0;---,0;")
        PrintLine(3, "1%1^1-1_В начале сотворил Бог небо и землю.")
        FileClose(3)
        ReDim Preserve nabs(nabs.Length)
        nabs(nabs.Length - 1) = nNewName
        ComboBox1.Items.Add(nNewName)
        ComboBox1.SelectedIndex = nabs.Length - 1
    End Sub

    Private Sub Command4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command4.Click
        Me.Close()
    End Sub
End Class
