Partial Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TextBox_Lb As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox_L3L4 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Lxx As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_L12 As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents TextBox_L As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Lo As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox_h As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox_D As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents TextBox_A As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.TextBox_L = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBox_h = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox_D = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TextBox_L12 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TextBox_L3L4 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TextBox_Lxx = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.TextBox_A = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextBox_Lo = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextBox_Lb = New System.Windows.Forms.TextBox
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox_L
        '
        Me.TextBox_L.Location = New System.Drawing.Point(120, 16)
        Me.TextBox_L.Name = "TextBox_L"
        Me.TextBox_L.Size = New System.Drawing.Size(120, 20)
        Me.TextBox_L.TabIndex = 0
        Me.TextBox_L.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TextBox_h)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TextBox_D)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TextBox_L)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(248, 96)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Входные данные"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 24)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "hстенки[мм]"
        Me.ToolTip.SetToolTip(Me.Label3, "Введите толщину стенки")
        '
        'TextBox_h
        '
        Me.TextBox_h.Location = New System.Drawing.Point(120, 64)
        Me.TextBox_h.Name = "TextBox_h"
        Me.TextBox_h.Size = New System.Drawing.Size(120, 20)
        Me.TextBox_h.TabIndex = 6
        Me.TextBox_h.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 24)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Dн[мм]"
        Me.ToolTip.SetToolTip(Me.Label2, "Введите наружный диаметр трубопровода")
        '
        'TextBox_D
        '
        Me.TextBox_D.Location = New System.Drawing.Point(120, 40)
        Me.TextBox_D.Name = "TextBox_D"
        Me.TextBox_D.Size = New System.Drawing.Size(120, 20)
        Me.TextBox_D.TabIndex = 4
        Me.TextBox_D.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 24)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Lокружности[мм]"
        Me.ToolTip.SetToolTip(Me.Label1, "Введите длину окружности")
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 96)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(248, 232)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Выходные данные"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.TextBox_L12)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.TextBox_L3L4)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.TextBox_Lxx)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 16)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(232, 88)
        Me.GroupBox4.TabIndex = 11
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Точки разметки трубопровода"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 64)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(104, 24)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "L(1-2) [мм]"
        Me.ToolTip.SetToolTip(Me.Label9, "Расстояние между плоскостями 1 и 2, см. рисунок")
        '
        'TextBox_L12
        '
        Me.TextBox_L12.Location = New System.Drawing.Point(112, 64)
        Me.TextBox_L12.Name = "TextBox_L12"
        Me.TextBox_L12.Size = New System.Drawing.Size(104, 20)
        Me.TextBox_L12.TabIndex = 8
        Me.TextBox_L12.Text = ""
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 24)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "L3=L4 [мм]"
        Me.ToolTip.SetToolTip(Me.Label8, "Длина дуги L3=L4, см. рисунок")
        '
        'TextBox_L3L4
        '
        Me.TextBox_L3L4.Location = New System.Drawing.Point(112, 40)
        Me.TextBox_L3L4.Name = "TextBox_L3L4"
        Me.TextBox_L3L4.Size = New System.Drawing.Size(104, 20)
        Me.TextBox_L3L4.TabIndex = 6
        Me.TextBox_L3L4.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 24)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Lxx[мм]"
        Me.ToolTip.SetToolTip(Me.Label7, "Длина дуги Lxx, см. рисунок")
        '
        'TextBox_Lxx
        '
        Me.TextBox_Lxx.Location = New System.Drawing.Point(112, 16)
        Me.TextBox_Lxx.Name = "TextBox_Lxx"
        Me.TextBox_Lxx.Size = New System.Drawing.Size(104, 20)
        Me.TextBox_Lxx.TabIndex = 4
        Me.TextBox_Lxx.Text = ""
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TextBox_A)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.TextBox_Lo)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.TextBox_Lb)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 104)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(232, 120)
        Me.GroupBox3.TabIndex = 10
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Должно получиться"
        '
        'TextBox_A
        '
        Me.TextBox_A.Location = New System.Drawing.Point(120, 16)
        Me.TextBox_A.Name = "TextBox_A"
        Me.TextBox_A.Size = New System.Drawing.Size(104, 20)
        Me.TextBox_A.TabIndex = 4
        Me.TextBox_A.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 28)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "l (осевая база прибора) [мм]"
        Me.ToolTip.SetToolTip(Me.Label6, "Осевая база прибора (проекция L на ось трубопровода)")
        '
        'TextBox_Lo
        '
        Me.TextBox_Lo.Location = New System.Drawing.Point(120, 88)
        Me.TextBox_Lo.Name = "TextBox_Lo"
        Me.TextBox_Lo.Size = New System.Drawing.Size(104, 20)
        Me.TextBox_Lo.TabIndex = 8
        Me.TextBox_Lo.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 24)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Альфа [град]"
        Me.ToolTip.SetToolTip(Me.Label4, "Угол между осью ПЭА и осью трубопровода")
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 28)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "L(база прибора) [мм]"
        Me.ToolTip.SetToolTip(Me.Label5, "База прибора (расстояние между торцами ПЭА вдоль луча)")
        '
        'TextBox_Lb
        '
        Me.TextBox_Lb.Location = New System.Drawing.Point(120, 48)
        Me.TextBox_Lb.Name = "TextBox_Lb"
        Me.TextBox_Lb.Size = New System.Drawing.Size(104, 20)
        Me.TextBox_Lb.TabIndex = 6
        Me.TextBox_Lb.Text = ""
        '
        'Button3
        '
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(456, 264)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(72, 64)
        Me.Button3.TabIndex = 7
        Me.ToolTip.SetToolTip(Me.Button3, "Подсказка")
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(248, 240)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(208, 88)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Расчет. Входные данные Dн и hст"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(528, 264)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(216, 64)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "Сохранить копию экрана"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(456, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(288, 264)
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(248, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(208, 240)
        Me.PictureBox2.TabIndex = 6
        Me.PictureBox2.TabStop = False
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(746, 327)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "Z-хорда. Версия от 23_08_2005"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
