<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'The three section labels sit at Left 37, 230 and 443, where Timer2 brings them back; Panel2,
    'Panel3 and Panel4 are the hidden sections the labels open.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.NumericUpDown6 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown7 = New System.Windows.Forms.NumericUpDown()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Size = New System.Drawing.Size(640, 60)
        Me.Panel1.Name = "Panel1"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(10, 10)
        Me.PictureBox1.Size = New System.Drawing.Size(40, 40)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Name = "PictureBox1"
        Me.Panel1.Controls.Add(Me.PictureBox1)
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(300, 10)
        Me.PictureBox2.Size = New System.Drawing.Size(40, 40)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.Name = "PictureBox2"
        Me.Panel1.Controls.Add(Me.PictureBox2)
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New System.Drawing.Point(600, 18)
        Me.PictureBox3.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox3.Name = "PictureBox3"
        Me.Panel1.Controls.Add(Me.PictureBox3)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(37, 120)
        Me.Label1.Size = New System.Drawing.Size(160, 60)
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(230, 120)
        Me.Label2.Size = New System.Drawing.Size(160, 60)
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label2.Name = "Label2"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(443, 120)
        Me.Label3.Size = New System.Drawing.Size(160, 60)
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label3.Name = "Label3"
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(0, 60)
        Me.Panel2.Size = New System.Drawing.Size(640, 420)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Visible = False
        '
        'Panel3
        '
        Me.Panel3.Location = New System.Drawing.Point(0, 60)
        Me.Panel3.Size = New System.Drawing.Size(640, 420)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Visible = False
        '
        'Panel4
        '
        Me.Panel4.Location = New System.Drawing.Point(0, 60)
        Me.Panel4.Size = New System.Drawing.Size(640, 420)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Name = "TabControl1"
        Me.Panel2.Controls.Add(Me.TabControl1)
        '
        'TabControl2
        '
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl2.Name = "TabControl2"
        Me.Panel3.Controls.Add(Me.TabControl2)
        '
        'TabPage1
        '
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        Me.TabControl1.Controls.Add(Me.TabPage1)
        '
        'TabPage2
        '
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        Me.TabControl1.Controls.Add(Me.TabPage2)
        '
        'TabPage3
        '
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        Me.TabControl1.Controls.Add(Me.TabPage3)
        '
        'TabPage4
        '
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.UseVisualStyleBackColor = True
        Me.TabControl1.Controls.Add(Me.TabPage4)
        '
        'TabPage5
        '
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.UseVisualStyleBackColor = True
        Me.TabControl1.Controls.Add(Me.TabPage5)
        '
        'TabPage6
        '
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.UseVisualStyleBackColor = True
        Me.TabControl1.Controls.Add(Me.TabPage6)
        '
        'TabPage7
        '
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.UseVisualStyleBackColor = True
        Me.TabControl1.Controls.Add(Me.TabPage7)
        '
        'TabPage8
        '
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.UseVisualStyleBackColor = True
        Me.TabControl1.Controls.Add(Me.TabPage8)
        '
        'TabPage11
        '
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.UseVisualStyleBackColor = True
        Me.TabControl1.Controls.Add(Me.TabPage11)
        '
        'TabPage9
        '
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.UseVisualStyleBackColor = True
        Me.TabControl2.Controls.Add(Me.TabPage9)
        '
        'TabPage10
        '
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.UseVisualStyleBackColor = True
        Me.TabControl2.Controls.Add(Me.TabPage10)
        '
        'TabPage12
        '
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.UseVisualStyleBackColor = True
        Me.TabControl2.Controls.Add(Me.TabPage12)
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Size = New System.Drawing.Size(600, 330)
        Me.GroupBox1.Name = "GroupBox1"
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(10, 20)
        Me.GroupBox2.Size = New System.Drawing.Size(270, 120)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(10, 20)
        Me.RadioButton1.Size = New System.Drawing.Size(250, 24)
        Me.RadioButton1.Name = "RadioButton1"
        Me.GroupBox2.Controls.Add(Me.RadioButton1)
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(10, 50)
        Me.RadioButton2.Size = New System.Drawing.Size(250, 24)
        Me.RadioButton2.Name = "RadioButton2"
        Me.GroupBox2.Controls.Add(Me.RadioButton2)
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(10, 80)
        Me.RadioButton3.Size = New System.Drawing.Size(250, 24)
        Me.RadioButton3.Name = "RadioButton3"
        Me.GroupBox2.Controls.Add(Me.RadioButton3)
        '
        'GroupBox7
        '
        Me.GroupBox7.Location = New System.Drawing.Point(300, 20)
        Me.GroupBox7.Size = New System.Drawing.Size(280, 120)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox1.Controls.Add(Me.GroupBox7)
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(10, 20)
        Me.Label9.Size = New System.Drawing.Size(260, 20)
        Me.Label9.Name = "Label9"
        Me.GroupBox7.Controls.Add(Me.Label9)
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(10, 20)
        Me.Label10.Size = New System.Drawing.Size(260, 20)
        Me.Label10.Name = "Label10"
        Me.GroupBox7.Controls.Add(Me.Label10)
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Location = New System.Drawing.Point(10, 50)
        Me.NumericUpDown3.Size = New System.Drawing.Size(120, 20)
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.GroupBox7.Controls.Add(Me.NumericUpDown3)
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(140, 48)
        Me.Button12.Size = New System.Drawing.Size(120, 26)
        Me.Button12.Name = "Button12"
        Me.Button12.UseVisualStyleBackColor = True
        Me.GroupBox7.Controls.Add(Me.Button12)
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox3.Size = New System.Drawing.Size(600, 100)
        Me.GroupBox3.Name = "GroupBox3"
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(10, 25)
        Me.Label6.Size = New System.Drawing.Size(250, 20)
        Me.Label6.Name = "Label6"
        Me.GroupBox3.Controls.Add(Me.Label6)
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(270, 22)
        Me.TextBox1.Size = New System.Drawing.Size(60, 20)
        Me.TextBox1.Name = "TextBox1"
        Me.GroupBox3.Controls.Add(Me.TextBox1)
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(340, 20)
        Me.Button2.Size = New System.Drawing.Size(120, 26)
        Me.Button2.Name = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        Me.GroupBox3.Controls.Add(Me.Button2)
        '
        'GroupBox4
        '
        Me.GroupBox4.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox4.Size = New System.Drawing.Size(600, 110)
        Me.GroupBox4.Name = "GroupBox4"
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(10, 25)
        Me.Label7.Size = New System.Drawing.Size(200, 20)
        Me.Label7.Name = "Label7"
        Me.GroupBox4.Controls.Add(Me.Label7)
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(220, 20)
        Me.Button3.Size = New System.Drawing.Size(120, 26)
        Me.Button3.Name = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        Me.GroupBox4.Controls.Add(Me.Button3)
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(350, 20)
        Me.Button4.Size = New System.Drawing.Size(120, 26)
        Me.Button4.Name = "Button4"
        Me.Button4.UseVisualStyleBackColor = True
        Me.GroupBox4.Controls.Add(Me.Button4)
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(10, 65)
        Me.Label8.Size = New System.Drawing.Size(200, 20)
        Me.Label8.Name = "Label8"
        Me.GroupBox4.Controls.Add(Me.Label8)
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(220, 60)
        Me.Button6.Size = New System.Drawing.Size(120, 26)
        Me.Button6.Name = "Button6"
        Me.Button6.UseVisualStyleBackColor = True
        Me.GroupBox4.Controls.Add(Me.Button6)
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(350, 60)
        Me.Button5.Size = New System.Drawing.Size(120, 26)
        Me.Button5.Name = "Button5"
        Me.Button5.UseVisualStyleBackColor = True
        Me.GroupBox4.Controls.Add(Me.Button5)
        '
        'GroupBox9
        '
        Me.GroupBox9.Location = New System.Drawing.Point(8, 125)
        Me.GroupBox9.Size = New System.Drawing.Size(295, 90)
        Me.GroupBox9.Name = "GroupBox9"
        Me.TabPage3.Controls.Add(Me.GroupBox9)
        '
        'RadioButton6
        '
        Me.RadioButton6.Location = New System.Drawing.Point(10, 25)
        Me.RadioButton6.Size = New System.Drawing.Size(270, 24)
        Me.RadioButton6.Name = "RadioButton6"
        Me.GroupBox9.Controls.Add(Me.RadioButton6)
        '
        'RadioButton7
        '
        Me.RadioButton7.Location = New System.Drawing.Point(10, 55)
        Me.RadioButton7.Size = New System.Drawing.Size(270, 24)
        Me.RadioButton7.Name = "RadioButton7"
        Me.GroupBox9.Controls.Add(Me.RadioButton7)
        '
        'GroupBox10
        '
        Me.GroupBox10.Location = New System.Drawing.Point(313, 125)
        Me.GroupBox10.Size = New System.Drawing.Size(295, 90)
        Me.GroupBox10.Name = "GroupBox10"
        Me.TabPage3.Controls.Add(Me.GroupBox10)
        '
        'RadioButton8
        '
        Me.RadioButton8.Location = New System.Drawing.Point(10, 25)
        Me.RadioButton8.Size = New System.Drawing.Size(270, 24)
        Me.RadioButton8.Name = "RadioButton8"
        Me.GroupBox10.Controls.Add(Me.RadioButton8)
        '
        'RadioButton9
        '
        Me.RadioButton9.Location = New System.Drawing.Point(10, 55)
        Me.RadioButton9.Size = New System.Drawing.Size(270, 24)
        Me.RadioButton9.Name = "RadioButton9"
        Me.GroupBox10.Controls.Add(Me.RadioButton9)
        '
        'GroupBox5
        '
        Me.GroupBox5.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox5.Size = New System.Drawing.Size(600, 150)
        Me.GroupBox5.Name = "GroupBox5"
        Me.TabPage4.Controls.Add(Me.GroupBox5)
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(10, 25)
        Me.Button7.Size = New System.Drawing.Size(250, 26)
        Me.Button7.Name = "Button7"
        Me.Button7.UseVisualStyleBackColor = True
        Me.GroupBox5.Controls.Add(Me.Button7)
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(10, 60)
        Me.Button8.Size = New System.Drawing.Size(250, 26)
        Me.Button8.Name = "Button8"
        Me.Button8.UseVisualStyleBackColor = True
        Me.GroupBox5.Controls.Add(Me.Button8)
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(10, 95)
        Me.Button21.Size = New System.Drawing.Size(250, 26)
        Me.Button21.Name = "Button21"
        Me.Button21.UseVisualStyleBackColor = True
        Me.GroupBox5.Controls.Add(Me.Button21)
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(280, 25)
        Me.Button23.Size = New System.Drawing.Size(250, 26)
        Me.Button23.Name = "Button23"
        Me.Button23.UseVisualStyleBackColor = True
        Me.GroupBox5.Controls.Add(Me.Button23)
        '
        'GroupBox6
        '
        Me.GroupBox6.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox6.Size = New System.Drawing.Size(600, 150)
        Me.GroupBox6.Name = "GroupBox6"
        Me.TabPage5.Controls.Add(Me.GroupBox6)
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(10, 25)
        Me.RadioButton4.Size = New System.Drawing.Size(250, 24)
        Me.RadioButton4.Name = "RadioButton4"
        Me.GroupBox6.Controls.Add(Me.RadioButton4)
        '
        'RadioButton5
        '
        Me.RadioButton5.Location = New System.Drawing.Point(10, 55)
        Me.RadioButton5.Size = New System.Drawing.Size(250, 24)
        Me.RadioButton5.Name = "RadioButton5"
        Me.GroupBox6.Controls.Add(Me.RadioButton5)
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(280, 25)
        Me.Button18.Size = New System.Drawing.Size(250, 26)
        Me.Button18.Text = "Context menu colour"
        Me.Button18.Name = "Button18"
        Me.Button18.UseVisualStyleBackColor = True
        Me.GroupBox6.Controls.Add(Me.Button18)
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(280, 60)
        Me.Button22.Size = New System.Drawing.Size(250, 26)
        Me.Button22.Name = "Button22"
        Me.Button22.UseVisualStyleBackColor = True
        Me.GroupBox6.Controls.Add(Me.Button22)
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(10, 15)
        Me.Button9.Size = New System.Drawing.Size(250, 26)
        Me.Button9.Name = "Button9"
        Me.Button9.UseVisualStyleBackColor = True
        Me.TabPage6.Controls.Add(Me.Button9)
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(10, 50)
        Me.Button10.Size = New System.Drawing.Size(250, 26)
        Me.Button10.Name = "Button10"
        Me.Button10.UseVisualStyleBackColor = True
        Me.TabPage6.Controls.Add(Me.Button10)
        '
        'Button24
        '
        Me.Button24.Location = New System.Drawing.Point(10, 85)
        Me.Button24.Size = New System.Drawing.Size(250, 26)
        Me.Button24.Name = "Button24"
        Me.Button24.UseVisualStyleBackColor = True
        Me.TabPage6.Controls.Add(Me.Button24)
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(280, 15)
        Me.Button25.Size = New System.Drawing.Size(120, 60)
        Me.Button25.Text = "123"
        Me.Button25.Name = "Button25"
        Me.Button25.UseVisualStyleBackColor = True
        Me.TabPage6.Controls.Add(Me.Button25)
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(10, 15)
        Me.CheckBox1.Size = New System.Drawing.Size(400, 24)
        Me.CheckBox1.Name = "CheckBox1"
        Me.TabPage7.Controls.Add(Me.CheckBox1)
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(10, 45)
        Me.CheckBox2.Size = New System.Drawing.Size(400, 24)
        Me.CheckBox2.Name = "CheckBox2"
        Me.TabPage7.Controls.Add(Me.CheckBox2)
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(10, 75)
        Me.CheckBox3.Size = New System.Drawing.Size(400, 24)
        Me.CheckBox3.Name = "CheckBox3"
        Me.TabPage7.Controls.Add(Me.CheckBox3)
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(10, 105)
        Me.CheckBox4.Size = New System.Drawing.Size(400, 24)
        Me.CheckBox4.Name = "CheckBox4"
        Me.TabPage7.Controls.Add(Me.CheckBox4)
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(10, 135)
        Me.CheckBox5.Size = New System.Drawing.Size(400, 24)
        Me.CheckBox5.Name = "CheckBox5"
        Me.TabPage7.Controls.Add(Me.CheckBox5)
        '
        'GroupBox8
        '
        Me.GroupBox8.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox8.Size = New System.Drawing.Size(600, 130)
        Me.GroupBox8.Name = "GroupBox8"
        Me.TabPage8.Controls.Add(Me.GroupBox8)
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(10, 25)
        Me.Label11.Size = New System.Drawing.Size(250, 20)
        Me.Label11.Name = "Label11"
        Me.GroupBox8.Controls.Add(Me.Label11)
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.Location = New System.Drawing.Point(270, 23)
        Me.NumericUpDown4.Size = New System.Drawing.Size(80, 20)
        Me.NumericUpDown4.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.GroupBox8.Controls.Add(Me.NumericUpDown4)
        '
        'NumericUpDown5
        '
        Me.NumericUpDown5.Location = New System.Drawing.Point(360, 23)
        Me.NumericUpDown5.Size = New System.Drawing.Size(80, 20)
        Me.NumericUpDown5.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.NumericUpDown5.Name = "NumericUpDown5"
        Me.GroupBox8.Controls.Add(Me.NumericUpDown5)
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(10, 60)
        Me.Label12.Size = New System.Drawing.Size(250, 20)
        Me.Label12.Name = "Label12"
        Me.GroupBox8.Controls.Add(Me.Label12)
        '
        'NumericUpDown6
        '
        Me.NumericUpDown6.Location = New System.Drawing.Point(270, 58)
        Me.NumericUpDown6.Size = New System.Drawing.Size(80, 20)
        Me.NumericUpDown6.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.NumericUpDown6.Name = "NumericUpDown6"
        Me.GroupBox8.Controls.Add(Me.NumericUpDown6)
        '
        'NumericUpDown7
        '
        Me.NumericUpDown7.Location = New System.Drawing.Point(360, 58)
        Me.NumericUpDown7.Size = New System.Drawing.Size(80, 20)
        Me.NumericUpDown7.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.NumericUpDown7.Name = "NumericUpDown7"
        Me.GroupBox8.Controls.Add(Me.NumericUpDown7)
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(10, 92)
        Me.Button11.Size = New System.Drawing.Size(120, 26)
        Me.Button11.Name = "Button11"
        Me.Button11.UseVisualStyleBackColor = True
        Me.GroupBox8.Controls.Add(Me.Button11)
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(10, 150)
        Me.Button1.Size = New System.Drawing.Size(250, 26)
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.TabPage8.Controls.Add(Me.Button1)
        '
        'GroupBox11
        '
        Me.GroupBox11.Location = New System.Drawing.Point(8, 190)
        Me.GroupBox11.Size = New System.Drawing.Size(600, 60)
        Me.GroupBox11.Name = "GroupBox11"
        Me.TabPage8.Controls.Add(Me.GroupBox11)
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(10, 25)
        Me.Label41.Size = New System.Drawing.Size(250, 20)
        Me.Label41.Name = "Label41"
        Me.GroupBox11.Controls.Add(Me.Label41)
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(270, 23)
        Me.NumericUpDown1.Size = New System.Drawing.Size(80, 20)
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.GroupBox11.Controls.Add(Me.NumericUpDown1)
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(10, 15)
        Me.Button16.Size = New System.Drawing.Size(250, 26)
        Me.Button16.Name = "Button16"
        Me.Button16.UseVisualStyleBackColor = True
        Me.TabPage11.Controls.Add(Me.Button16)
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(10, 50)
        Me.Button17.Size = New System.Drawing.Size(250, 26)
        Me.Button17.Name = "Button17"
        Me.Button17.UseVisualStyleBackColor = True
        Me.TabPage11.Controls.Add(Me.Button17)
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(280, 15)
        Me.Button19.Size = New System.Drawing.Size(120, 26)
        Me.Button19.Name = "Button19"
        Me.Button19.UseVisualStyleBackColor = True
        Me.TabPage11.Controls.Add(Me.Button19)
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(280, 50)
        Me.Button20.Size = New System.Drawing.Size(120, 26)
        Me.Button20.Name = "Button20"
        Me.Button20.UseVisualStyleBackColor = True
        Me.TabPage11.Controls.Add(Me.Button20)
        '
        'CheckBox6
        '
        Me.CheckBox6.Location = New System.Drawing.Point(10, 15)
        Me.CheckBox6.Size = New System.Drawing.Size(400, 24)
        Me.CheckBox6.Name = "CheckBox6"
        Me.TabPage9.Controls.Add(Me.CheckBox6)
        '
        'CheckBox7
        '
        Me.CheckBox7.Location = New System.Drawing.Point(10, 45)
        Me.CheckBox7.Size = New System.Drawing.Size(400, 24)
        Me.CheckBox7.Name = "CheckBox7"
        Me.TabPage9.Controls.Add(Me.CheckBox7)
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(10, 10)
        Me.Label28.Size = New System.Drawing.Size(300, 20)
        Me.Label28.Name = "Label28"
        Me.TabPage10.Controls.Add(Me.Label28)
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(10, 43)
        Me.Label32.Size = New System.Drawing.Size(200, 20)
        Me.Label32.Name = "Label32"
        Me.TabPage10.Controls.Add(Me.Label32)
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(220, 40)
        Me.TextBox2.Size = New System.Drawing.Size(40, 20)
        Me.TextBox2.MaxLength = 1
        Me.TextBox2.Name = "TextBox2"
        Me.TabPage10.Controls.Add(Me.TextBox2)
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(10, 71)
        Me.Label29.Size = New System.Drawing.Size(200, 20)
        Me.Label29.Name = "Label29"
        Me.TabPage10.Controls.Add(Me.Label29)
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(220, 68)
        Me.TextBox3.Size = New System.Drawing.Size(40, 20)
        Me.TextBox3.MaxLength = 1
        Me.TextBox3.Name = "TextBox3"
        Me.TabPage10.Controls.Add(Me.TextBox3)
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(10, 99)
        Me.Label34.Size = New System.Drawing.Size(200, 20)
        Me.Label34.Name = "Label34"
        Me.TabPage10.Controls.Add(Me.Label34)
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(220, 96)
        Me.TextBox4.Size = New System.Drawing.Size(40, 20)
        Me.TextBox4.MaxLength = 1
        Me.TextBox4.Name = "TextBox4"
        Me.TabPage10.Controls.Add(Me.TextBox4)
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(10, 127)
        Me.Label36.Size = New System.Drawing.Size(200, 20)
        Me.Label36.Name = "Label36"
        Me.TabPage10.Controls.Add(Me.Label36)
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(220, 124)
        Me.TextBox5.Size = New System.Drawing.Size(40, 20)
        Me.TextBox5.MaxLength = 1
        Me.TextBox5.Name = "TextBox5"
        Me.TabPage10.Controls.Add(Me.TextBox5)
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(10, 155)
        Me.Label38.Size = New System.Drawing.Size(200, 20)
        Me.Label38.Name = "Label38"
        Me.TabPage10.Controls.Add(Me.Label38)
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(220, 152)
        Me.TextBox6.Size = New System.Drawing.Size(40, 20)
        Me.TextBox6.MaxLength = 1
        Me.TextBox6.Name = "TextBox6"
        Me.TabPage10.Controls.Add(Me.TextBox6)
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(10, 183)
        Me.Label40.Size = New System.Drawing.Size(200, 20)
        Me.Label40.Name = "Label40"
        Me.TabPage10.Controls.Add(Me.Label40)
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(220, 180)
        Me.TextBox7.Size = New System.Drawing.Size(40, 20)
        Me.TextBox7.MaxLength = 1
        Me.TextBox7.Name = "TextBox7"
        Me.TabPage10.Controls.Add(Me.TextBox7)
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(220, 208)
        Me.TextBox8.Size = New System.Drawing.Size(40, 20)
        Me.TextBox8.MaxLength = 1
        Me.TextBox8.Name = "TextBox8"
        Me.TabPage10.Controls.Add(Me.TextBox8)
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(220, 236)
        Me.TextBox9.Size = New System.Drawing.Size(40, 20)
        Me.TextBox9.MaxLength = 1
        Me.TextBox9.Name = "TextBox9"
        Me.TabPage10.Controls.Add(Me.TextBox9)
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(300, 40)
        Me.Button15.Size = New System.Drawing.Size(150, 26)
        Me.Button15.Name = "Button15"
        Me.Button15.UseVisualStyleBackColor = True
        Me.TabPage10.Controls.Add(Me.Button15)
        '
        'CheckBox8
        '
        Me.CheckBox8.Location = New System.Drawing.Point(10, 15)
        Me.CheckBox8.Size = New System.Drawing.Size(400, 24)
        Me.CheckBox8.Name = "CheckBox8"
        Me.TabPage12.Controls.Add(Me.CheckBox8)
        '
        'CheckBox9
        '
        Me.CheckBox9.Location = New System.Drawing.Point(10, 45)
        Me.CheckBox9.Size = New System.Drawing.Size(400, 24)
        Me.CheckBox9.Name = "CheckBox9"
        Me.TabPage12.Controls.Add(Me.CheckBox9)
        '
        'CheckBox10
        '
        Me.CheckBox10.Location = New System.Drawing.Point(10, 75)
        Me.CheckBox10.Size = New System.Drawing.Size(400, 24)
        Me.CheckBox10.Name = "CheckBox10"
        Me.TabPage12.Controls.Add(Me.CheckBox10)
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(10, 110)
        Me.ComboBox1.Size = New System.Drawing.Size(200, 21)
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Name = "ComboBox1"
        Me.TabPage12.Controls.Add(Me.ComboBox1)
        '
        'DataGridView1
        '
        Me.DataGridView1.Location = New System.Drawing.Point(10, 10)
        Me.DataGridView1.Size = New System.Drawing.Size(420, 300)
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Name = "DataGridView1"
        Me.Panel4.Controls.Add(Me.DataGridView1)
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(450, 10)
        Me.Label24.Size = New System.Drawing.Size(180, 20)
        Me.Label24.Name = "Label24"
        Me.Panel4.Controls.Add(Me.Label24)
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(450, 35)
        Me.Button13.Size = New System.Drawing.Size(180, 26)
        Me.Button13.Name = "Button13"
        Me.Button13.UseVisualStyleBackColor = True
        Me.Panel4.Controls.Add(Me.Button13)
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(450, 75)
        Me.Label25.Size = New System.Drawing.Size(180, 20)
        Me.Label25.Name = "Label25"
        Me.Panel4.Controls.Add(Me.Label25)
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(450, 100)
        Me.Button14.Size = New System.Drawing.Size(180, 26)
        Me.Button14.Name = "Button14"
        Me.Button14.UseVisualStyleBackColor = True
        Me.Panel4.Controls.Add(Me.Button14)
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Location = New System.Drawing.Point(450, 140)
        Me.LinkLabel1.Size = New System.Drawing.Size(180, 20)
        Me.LinkLabel1.Text = "vkontakte"
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.Panel4.Controls.Add(Me.LinkLabel1)
        '
        'LinkLabel2
        '
        Me.LinkLabel2.Location = New System.Drawing.Point(450, 165)
        Me.LinkLabel2.Size = New System.Drawing.Size(180, 20)
        Me.LinkLabel2.Text = "facebook"
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.Panel4.Controls.Add(Me.LinkLabel2)
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 220
        Me.Column2.Name = "Column2"
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2})
        Me.Timer1.Interval = 1
        Me.Timer2.Interval = 1
        Me.Timer3.Interval = 1
        Me.Timer4.Interval = 1
        '
        'Form1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(640, 480)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "Setting velrivan"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
End Class
