' Shows the verdict on the player's last answer, taking everything from the shared Module1 fields.
' ocenka picks praise, near miss or wrong answer, and bibGen supplies the correct answer. vsp_ssyl
' chooses between showing a reference and showing the full verse text, and game hides the option
' to pin the text. Ticking the box stores the current text in bibRem for repetition, and the
' button only closes the form.
Option Strict Off
Option Explicit On
Friend Class ResultForm
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Starts from the compact layout: height 164, button and checkbox near y 95, and a label 70
    ''' high. Only the branches that print the full verse text enlarge the form to 400, with a
    ''' 320-high label, so that longer text fits.
    ''' </summary>
    Private Sub ResultForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim mLoc As System.Drawing.Point
        Me.Height = 164
        mLoc.Y = 93
        mLoc.X = Command1.Location.X
        Command1.Location = mLoc
        Label1.Height = 70
        mLoc.Y = 97
        mLoc.X = Check1.Location.X
        Check1.Location = mLoc
        ' Pinning a text for repetition is offered only in training, not in game mode.
        Check1.Visible = Not game
        Check1.CheckState = System.Windows.Forms.CheckState.Unchecked

        ' Outside ordinary mode the score is tripled, so 1 becomes 3 and counts as correct, while
        ' 0 stays 0 and falls to the wrong-answer case. The product is written back to the shared
        ' ocenka.
        If Not game_obych Then ocenka = ocenka * 3

        Select Case ocenka
            Case 3
                Label1.ForeColor = System.Drawing.ColorTranslator.FromOle(RGB(50, 50, 255))
                If game_obych Then
                    Label1.Text = "МОЛОДЕЦ!!!" & Chr(10) & "Продолжай в том же духе!!!"
                Else
                    Label1.Text = "МОЛОДЕЦ!!!" & Chr(10) & "Текст пройден."
                End If
                PictureBox1.Image = My.Resources.yes
            ' A score of 2 can arrive only from ordinary mode, because tripling yields only
            ' multiples of 3.
            Case 2
                PictureBox1.Image = My.Resources.no
                Label1.ForeColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
                ' Equal start and end verses mean a single verse, so the reference is book
                ' chapter:verse. Otherwise the range is written as start-end, for example 5-7.
                If bibGen.ntxt_n = bibGen.ntxt_k Then
                    If vsp_ssyl Then
                        Label1.Text = "Почти угадал!!! Ответ: " & Chr(10) + bibGen.Book & " " & bibGen.nGl & ":" & bibGen.ntxt_n
                    Else
                        Label1.Text = "Почти угадал!!! Ответ: " & Chr(10) & bibGen.txt
                        Me.Height = 400
                        mLoc.Y = 327
                        mLoc.X = Command1.Location.X
                        Command1.Location = mLoc
                        Label1.Height = 320
                        mLoc.Y = 327
                        mLoc.X = Check1.Location.X
                        Check1.Location = mLoc
                    End If
                Else
                    If vsp_ssyl Then
                        Label1.Text = "Почти угадал!!! Ответ: " & Chr(10) + bibGen.Book & " " & bibGen.nGl & ":" & bibGen.ntxt_n & "-" & bibGen.ntxt_k
                    Else
                        Label1.Text = "Почти угадал!!! Ответ: " & Chr(10) & bibGen.txt
                        Me.Height = 400
                        mLoc.Y = 327
                        mLoc.X = Command1.Location.X
                        Command1.Location = mLoc
                        Label1.Height = 320
                        mLoc.Y = 327
                        mLoc.X = Check1.Location.X
                        Check1.Location = mLoc
                    End If
                End If
            ' Any other score, including 1 in ordinary mode, shows the correct answer under the
            ' same layout rules.
            Case Else
                PictureBox1.Image = My.Resources.no
                Label1.ForeColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
                If bibGen.ntxt_n = bibGen.ntxt_k Then
                    If vsp_ssyl Then
                        Label1.Text = "Правильный ответ: " & Chr(10) + bibGen.Book & " " & bibGen.nGl & ":" & bibGen.ntxt_n
                    Else
                        Label1.Text = "Правильный ответ: " & Chr(10) & bibGen.txt
                        Me.Height = 400
                        mLoc.Y = 327
                        mLoc.X = Command1.Location.X
                        Command1.Location = mLoc
                        Label1.Height = 320
                        mLoc.Y = 327
                        mLoc.X = Check1.Location.X
                        Check1.Location = mLoc
                    End If
                Else
                    If vsp_ssyl Then
                        Label1.Text = "Правильный ответ: " & Chr(10) + bibGen.Book & " " & bibGen.nGl & ":" & bibGen.ntxt_n & "-" & bibGen.ntxt_k
                    Else
                        Label1.Text = "Правильный ответ: " & Chr(10) & bibGen.txt
                        Me.Height = 400
                        mLoc.Y = 327
                        mLoc.X = Command1.Location.X
                        Command1.Location = mLoc
                        Label1.Height = 320
                        mLoc.Y = 327
                        mLoc.X = Check1.Location.X
                        Check1.Location = mLoc
                    End If
                End If
        End Select
    End Sub
    Private Sub Check1_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Check1.CheckStateChanged
        ' Only the checked state has an effect: the current text becomes bibRem, zakrepl marks it
        ' for repeating, and povt is set to 4. Unchecking does not undo these changes.
        If Check1.CheckState Then
            bibRem = bibGen
            zakrepl = True
            povt = 4
        End If
    End Sub
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Me.Close()
    End Sub
End Class
