<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.MenuItem01 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem3 = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem4 = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem5 = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem6 = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem11 = New System.Windows.Forms.ToolStripComboBox
        Me.MenuItem16 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem17 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem18 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem19 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem20 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem21 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuItem22 = New System.Windows.Forms.ToolStripMenuItem
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.chbZakrepl = New System.Windows.Forms.CheckBox
        Me.btnOtvet = New System.Windows.Forms.Button
        Me.ListBox2 = New System.Windows.Forms.ListBox
        Me.ListBox3 = New System.Windows.Forms.ListBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem01, Me.MenuItem11, Me.MenuItem16, Me.MenuItem19})
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'MenuItem01
        '
        Me.MenuItem01.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem2, Me.ToolStripSeparator4, Me.MenuItem3, Me.ToolStripSeparator3, Me.MenuItem4, Me.ToolStripSeparator2, Me.MenuItem5, Me.ToolStripSeparator1, Me.MenuItem6, Me.ToolStripMenuItem1, Me.MenuItem7})
        Me.MenuItem01.Name = "MenuItem01"
        resources.ApplyResources(Me.MenuItem01, "MenuItem01")
        '
        'MenuItem2
        '
        Me.MenuItem2.Name = "MenuItem2"
        resources.ApplyResources(Me.MenuItem2, "MenuItem2")
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'MenuItem3
        '
        Me.MenuItem3.AutoCompleteCustomSource.AddRange(New String() {resources.GetString("MenuItem3.AutoCompleteCustomSource"), resources.GetString("MenuItem3.AutoCompleteCustomSource1")})
        Me.MenuItem3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MenuItem3.Items.AddRange(New Object() {resources.GetString("MenuItem3.Items"), resources.GetString("MenuItem3.Items1")})
        Me.MenuItem3.Name = "MenuItem3"
        resources.ApplyResources(Me.MenuItem3, "MenuItem3")
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'MenuItem4
        '
        Me.MenuItem4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MenuItem4.Items.AddRange(New Object() {resources.GetString("MenuItem4.Items"), resources.GetString("MenuItem4.Items1")})
        Me.MenuItem4.Name = "MenuItem4"
        resources.ApplyResources(Me.MenuItem4, "MenuItem4")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'MenuItem5
        '
        Me.MenuItem5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MenuItem5.Items.AddRange(New Object() {resources.GetString("MenuItem5.Items"), resources.GetString("MenuItem5.Items1")})
        Me.MenuItem5.Name = "MenuItem5"
        resources.ApplyResources(Me.MenuItem5, "MenuItem5")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'MenuItem6
        '
        Me.MenuItem6.AutoCompleteCustomSource.AddRange(New String() {resources.GetString("MenuItem6.AutoCompleteCustomSource"), resources.GetString("MenuItem6.AutoCompleteCustomSource1"), resources.GetString("MenuItem6.AutoCompleteCustomSource2")})
        Me.MenuItem6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MenuItem6.Items.AddRange(New Object() {resources.GetString("MenuItem6.Items"), resources.GetString("MenuItem6.Items1"), resources.GetString("MenuItem6.Items2")})
        Me.MenuItem6.Name = "MenuItem6"
        resources.ApplyResources(Me.MenuItem6, "MenuItem6")
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
        '
        'MenuItem7
        '
        resources.ApplyResources(Me.MenuItem7, "MenuItem7")
        Me.MenuItem7.Name = "MenuItem7"
        '
        'MenuItem11
        '
        Me.MenuItem11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MenuItem11.Name = "MenuItem11"
        resources.ApplyResources(Me.MenuItem11, "MenuItem11")
        '
        'MenuItem16
        '
        Me.MenuItem16.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem17, Me.MenuItem18})
        Me.MenuItem16.Name = "MenuItem16"
        resources.ApplyResources(Me.MenuItem16, "MenuItem16")
        '
        'MenuItem17
        '
        Me.MenuItem17.Name = "MenuItem17"
        resources.ApplyResources(Me.MenuItem17, "MenuItem17")
        '
        'MenuItem18
        '
        Me.MenuItem18.Name = "MenuItem18"
        resources.ApplyResources(Me.MenuItem18, "MenuItem18")
        '
        'MenuItem19
        '
        Me.MenuItem19.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItem20, Me.MenuItem21, Me.MenuItem22})
        Me.MenuItem19.Name = "MenuItem19"
        resources.ApplyResources(Me.MenuItem19, "MenuItem19")
        '
        'MenuItem20
        '
        Me.MenuItem20.Name = "MenuItem20"
        resources.ApplyResources(Me.MenuItem20, "MenuItem20")
        '
        'MenuItem21
        '
        Me.MenuItem21.Name = "MenuItem21"
        resources.ApplyResources(Me.MenuItem21, "MenuItem21")
        '
        'MenuItem22
        '
        Me.MenuItem22.Name = "MenuItem22"
        resources.ApplyResources(Me.MenuItem22, "MenuItem22")
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.PapayaWhip
        Me.TextBox1.ForeColor = System.Drawing.Color.SaddleBrown
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.Name = "TextBox1"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Name = "Label7"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Name = "Label8"
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.ListBox1, "ListBox1")
        Me.ListBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ListBox1.Items.AddRange(New Object() {resources.GetString("ListBox1.Items"), resources.GetString("ListBox1.Items1"), resources.GetString("ListBox1.Items2"), resources.GetString("ListBox1.Items3"), resources.GetString("ListBox1.Items4"), resources.GetString("ListBox1.Items5"), resources.GetString("ListBox1.Items6"), resources.GetString("ListBox1.Items7"), resources.GetString("ListBox1.Items8"), resources.GetString("ListBox1.Items9"), resources.GetString("ListBox1.Items10"), resources.GetString("ListBox1.Items11"), resources.GetString("ListBox1.Items12"), resources.GetString("ListBox1.Items13"), resources.GetString("ListBox1.Items14"), resources.GetString("ListBox1.Items15"), resources.GetString("ListBox1.Items16"), resources.GetString("ListBox1.Items17"), resources.GetString("ListBox1.Items18"), resources.GetString("ListBox1.Items19"), resources.GetString("ListBox1.Items20"), resources.GetString("ListBox1.Items21"), resources.GetString("ListBox1.Items22"), resources.GetString("ListBox1.Items23"), resources.GetString("ListBox1.Items24"), resources.GetString("ListBox1.Items25"), resources.GetString("ListBox1.Items26"), resources.GetString("ListBox1.Items27"), resources.GetString("ListBox1.Items28"), resources.GetString("ListBox1.Items29"), resources.GetString("ListBox1.Items30"), resources.GetString("ListBox1.Items31"), resources.GetString("ListBox1.Items32"), resources.GetString("ListBox1.Items33"), resources.GetString("ListBox1.Items34"), resources.GetString("ListBox1.Items35"), resources.GetString("ListBox1.Items36"), resources.GetString("ListBox1.Items37"), resources.GetString("ListBox1.Items38"), resources.GetString("ListBox1.Items39"), resources.GetString("ListBox1.Items40"), resources.GetString("ListBox1.Items41"), resources.GetString("ListBox1.Items42"), resources.GetString("ListBox1.Items43"), resources.GetString("ListBox1.Items44"), resources.GetString("ListBox1.Items45"), resources.GetString("ListBox1.Items46"), resources.GetString("ListBox1.Items47"), resources.GetString("ListBox1.Items48"), resources.GetString("ListBox1.Items49"), resources.GetString("ListBox1.Items50"), resources.GetString("ListBox1.Items51"), resources.GetString("ListBox1.Items52"), resources.GetString("ListBox1.Items53"), resources.GetString("ListBox1.Items54"), resources.GetString("ListBox1.Items55"), resources.GetString("ListBox1.Items56"), resources.GetString("ListBox1.Items57"), resources.GetString("ListBox1.Items58"), resources.GetString("ListBox1.Items59"), resources.GetString("ListBox1.Items60"), resources.GetString("ListBox1.Items61"), resources.GetString("ListBox1.Items62"), resources.GetString("ListBox1.Items63"), resources.GetString("ListBox1.Items64"), resources.GetString("ListBox1.Items65")})
        Me.ListBox1.Name = "ListBox1"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.ForeColor = System.Drawing.Color.Blue
        Me.Label16.Name = "Label16"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Name = "Label13"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Name = "Label4"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Name = "Label1"
        '
        'chbZakrepl
        '
        Me.chbZakrepl.AutoCheck = False
        Me.chbZakrepl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        resources.ApplyResources(Me.chbZakrepl, "chbZakrepl")
        Me.chbZakrepl.Name = "chbZakrepl"
        '
        'btnOtvet
        '
        Me.btnOtvet.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnOtvet.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnOtvet.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnOtvet, "btnOtvet")
        Me.btnOtvet.Name = "btnOtvet"
        Me.btnOtvet.UseVisualStyleBackColor = False
        '
        'ListBox2
        '
        Me.ListBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.ListBox2, "ListBox2")
        Me.ListBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ListBox2.Name = "ListBox2"
        '
        'ListBox3
        '
        Me.ListBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.ListBox3, "ListBox3")
        Me.ListBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ListBox3.Name = "ListBox3"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Name = "Label6"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.ser
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        resources.ApplyResources(Me.NotifyIcon1, "NotifyIcon1")
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextMenuItem1, Me.ContextMenuItem2, Me.ContextMenuItem3, Me.ContextMenuItem4})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        resources.ApplyResources(Me.ContextMenuStrip1, "ContextMenuStrip1")
        '
        'ContextMenuItem1
        '
        resources.ApplyResources(Me.ContextMenuItem1, "ContextMenuItem1")
        Me.ContextMenuItem1.Name = "ContextMenuItem1"
        '
        'ContextMenuItem2
        '
        resources.ApplyResources(Me.ContextMenuItem2, "ContextMenuItem2")
        Me.ContextMenuItem2.Name = "ContextMenuItem2"
        '
        'ContextMenuItem3
        '
        resources.ApplyResources(Me.ContextMenuItem3, "ContextMenuItem3")
        Me.ContextMenuItem3.Name = "ContextMenuItem3"
        '
        'ContextMenuItem4
        '
        resources.ApplyResources(Me.ContextMenuItem4, "ContextMenuItem4")
        Me.ContextMenuItem4.Name = "ContextMenuItem4"
        '
        'OpenFileDialog1
        '
        resources.ApplyResources(Me.OpenFileDialog1, "OpenFileDialog1")
        '
        'Timer1
        '
        Me.Timer1.Interval = 3
        '
        'MainForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chbZakrepl)
        Me.Controls.Add(Me.btnOtvet)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.ListBox3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.MenuStrip1)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MainForm"
        Me.Opacity = 0
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents chbZakrepl As System.Windows.Forms.CheckBox
    Friend WithEvents btnOtvet As System.Windows.Forms.Button
    Public WithEvents ListBox2 As System.Windows.Forms.ListBox
    Public WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents MenuItem01 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem22 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents MenuItem3 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents MenuItem4 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents MenuItem6 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents MenuItem5 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents MenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem11 As System.Windows.Forms.ToolStripComboBox

End Class
