<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the tests' window work on one thread, answers the program's dialogs from a timer and lays
''' out a folder of sets for the program to start from.
''' </summary>
Friend Module Ui
    Private ReadOnly Work As New System.Collections.Concurrent.BlockingCollection(Of Action)
    Private Worker As System.Threading.Thread
    ''' <summary>Typed into the text box of a dialog (InputBox) before its OK is clicked.</summary>
    Public Answer As String = ""
    ''' <summary>Called with each dialog before it is answered.</summary>
    Public OnDialog As Action(Of Form)
    ''' <summary>Dialogs of this type are left to the test.</summary>
    Public Hold As Type
    ''' <summary>The type and texts of each dialog answered.</summary>
    Public ReadOnly Shown As New List(Of String)
    Public Const Header As String = ":---,1000;---,1000;---,0;---,0;---,0;---,0;---,0;---,0;"

    Public Sub Run(ByVal action As Action)
        If Worker Is Nothing Then
            Worker = New System.Threading.Thread(Sub()
                                                     For Each a In Work.GetConsumingEnumerable()
                                                         a()
                                                     Next
                                                 End Sub)
            Worker.SetApartmentState(System.Threading.ApartmentState.STA)
            Worker.IsBackground = True
            Worker.Start()
        End If
        Dim failure As Exception = Nothing
        Dim done As New System.Threading.ManualResetEventSlim
        Work.Add(Sub()
                     Dim closer As New Timer With {.Interval = 20}
                     AddHandler closer.Tick, AddressOf AnswerDialogs
                     Shown.Clear()
                     OnDialog = Nothing
                     Hold = Nothing
                     closer.Start()
                     Try
                         action()
                     Catch ex As Exception
                         failure = ex
                     End Try
                     closer.Dispose()
                     For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                         f.Close()
                     Next
                     done.Set()
                 End Sub)
        done.Wait()
        If failure IsNot Nothing Then Throw New Exception(failure.ToString())
    End Sub

    Private Sub AnswerDialogs(ByVal sender As Object, ByVal e As EventArgs)
        ' Only the newest dialog is answered: one opened from another must close first.
        Dim f As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(d) d.Visible AndAlso Not TypeOf d Is MainForm)
        If f IsNot Nothing AndAlso Not f.GetType() Is Hold Then
            If OnDialog IsNot Nothing Then OnDialog(f)
            Dim ok As Button = Nothing
            Dim texts As String = f.GetType().Name
            For Each c As Control In AllControls(f)
                If TypeOf c Is TextBox Then c.Text = Answer
                If TypeOf c Is Button AndAlso c.Text = "OK" Then ok = c
                texts &= " | " & c.Text
            Next
            Shown.Add(texts)
            If ok IsNot Nothing Then ok.PerformClick() Else f.Close()
        End If
    End Sub

    Public Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ''' <summary>A new empty folder holding bib_gl_txt.vsv, made the current one.</summary>
    Public Sub NewFolder()
        Dim dir As String = Path.Combine(Path.GetTempPath(), "vspomnit-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "bib_gl_txt.vsv"), Path.Combine(dir, "bib_gl_txt.vsv"))
        Directory.SetCurrentDirectory(dir)
    End Sub

    ''' <summary>Writes name.nab with the header that glavn1_Load writes and the given records.</summary>
    Public Sub WriteSet(ByVal name As String, ByVal ParamArray verses() As String)
        File.WriteAllLines(name & ".nab", {"0%0^0-0_" & name & Header}.Concat(verses))
    End Sub

    Public ReadOnly Three() As String = {"1%1^1-1_В начале сотворил Бог небо и землю.",
        "43%3^16-18_Ибо так возлюбил Бог мир, что отдал Сына Своего Единородного.",
        "19%22^2-2_Боже мой! Боже мой! для чего Ты оставил меня?"}

    ''' <summary>Starts the program's main window on the current folder, as My.Application does.</summary>
    Public Function Start() As MainForm
        Dim f As New MainForm
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Starts the program on a new folder that holds one set, "Набор", of the given records.</summary>
    Public Function StartOn(ByVal ParamArray verses() As String) As MainForm
        NewFolder()
        WriteSet("Набор", verses)
        Return Start()
    End Function

    ''' <summary>Chooses the modes in the Game menu and clicks Start.</summary>
    Public Sub Begin(ByVal f As MainForm, ByVal kind As Integer, ByVal mode As Integer, ByVal question As Integer, Optional ByVal count As Integer = 0)
        f.MenuItem3.SelectedIndex = kind
        If mode >= 0 Then f.MenuItem4.SelectedIndex = mode
        f.MenuItem5.SelectedIndex = question
        If count >= 0 And f.MenuItem6.Enabled Then f.MenuItem6.SelectedIndex = count
        f.MenuItem2.PerformClick()
    End Sub

    ''' <summary>Picks book, chapter and verse in the three lists and answers.</summary>
    Public Sub Pick(ByVal f As MainForm, ByVal book As Integer, ByVal chapter As Integer, ByVal verse As Integer)
        f.ListBox1.SelectedIndex = book - 1
        f.ListBox2.SelectedIndex = chapter - 1
        f.ListBox3.SelectedIndex = verse - 1
        f.btnOtvet.PerformClick()
    End Sub

    Public Sub PickRight(ByVal f As MainForm)
        Pick(f, bibGen.nBook, bibGen.nGl, bibGen.ntxt_n)
    End Sub
End Module
