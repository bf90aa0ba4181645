Partial Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.uf1eng = New System.Windows.Forms.CheckBox
        Me.uf1rev = New System.Windows.Forms.CheckBox
        Me.uf1l = New System.Windows.Forms.TextBox
        Me.uf1h = New System.Windows.Forms.TextBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.xfgeng = New System.Windows.Forms.CheckBox
        Me.xfgrev = New System.Windows.Forms.CheckBox
        Me.xfgl = New System.Windows.Forms.TextBox
        Me.xfgh = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.xrgeng = New System.Windows.Forms.CheckBox
        Me.xrgrev = New System.Windows.Forms.CheckBox
        Me.xrgl = New System.Windows.Forms.TextBox
        Me.xrgh = New System.Windows.Forms.TextBox
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.lx4eng = New System.Windows.Forms.CheckBox
        Me.lx4rev = New System.Windows.Forms.CheckBox
        Me.lx4l = New System.Windows.Forms.TextBox
        Me.lx4h = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lx6eng = New System.Windows.Forms.CheckBox
        Me.lx6rev = New System.Windows.Forms.CheckBox
        Me.lx6l = New System.Windows.Forms.TextBox
        Me.lx6h = New System.Windows.Forms.TextBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.rb4eng = New System.Windows.Forms.CheckBox
        Me.rb4rev = New System.Windows.Forms.CheckBox
        Me.rb4l = New System.Windows.Forms.TextBox
        Me.rb4h = New System.Windows.Forms.TextBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.fxoeng = New System.Windows.Forms.CheckBox
        Me.fxorev = New System.Windows.Forms.CheckBox
        Me.fxol = New System.Windows.Forms.TextBox
        Me.fxoh = New System.Windows.Forms.TextBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.xrteng = New System.Windows.Forms.CheckBox
        Me.xrtrev = New System.Windows.Forms.CheckBox
        Me.xrtl = New System.Windows.Forms.TextBox
        Me.xrth = New System.Windows.Forms.TextBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.raceng = New System.Windows.Forms.CheckBox
        Me.racrev = New System.Windows.Forms.CheckBox
        Me.racl = New System.Windows.Forms.TextBox
        Me.rach = New System.Windows.Forms.TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.fz5eng = New System.Windows.Forms.CheckBox
        Me.fz5rev = New System.Windows.Forms.CheckBox
        Me.fz5l = New System.Windows.Forms.TextBox
        Me.fz5h = New System.Windows.Forms.TextBox
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.ufreng = New System.Windows.Forms.CheckBox
        Me.ufrrev = New System.Windows.Forms.CheckBox
        Me.ufrl = New System.Windows.Forms.TextBox
        Me.ufrh = New System.Windows.Forms.TextBox
        Me.GroupBox20 = New System.Windows.Forms.GroupBox
        Me.xfreng = New System.Windows.Forms.CheckBox
        Me.xfrrev = New System.Windows.Forms.CheckBox
        Me.xfrl = New System.Windows.Forms.TextBox
        Me.xfrh = New System.Windows.Forms.TextBox
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.fxreng = New System.Windows.Forms.CheckBox
        Me.fxrrev = New System.Windows.Forms.CheckBox
        Me.fxrl = New System.Windows.Forms.TextBox
        Me.fxrh = New System.Windows.Forms.TextBox
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.xrreng = New System.Windows.Forms.CheckBox
        Me.xrrrev = New System.Windows.Forms.CheckBox
        Me.xrrl = New System.Windows.Forms.TextBox
        Me.xrrh = New System.Windows.Forms.TextBox
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.fzreng = New System.Windows.Forms.CheckBox
        Me.fzrrev = New System.Windows.Forms.CheckBox
        Me.fzrl = New System.Windows.Forms.TextBox
        Me.fzrh = New System.Windows.Forms.TextBox
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.mrteng = New System.Windows.Forms.CheckBox
        Me.mrtrev = New System.Windows.Forms.CheckBox
        Me.mrtl = New System.Windows.Forms.TextBox
        Me.mrth = New System.Windows.Forms.TextBox
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.fbmeng = New System.Windows.Forms.CheckBox
        Me.fbmrev = New System.Windows.Forms.CheckBox
        Me.fbml = New System.Windows.Forms.TextBox
        Me.fbmh = New System.Windows.Forms.TextBox
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.foxeng = New System.Windows.Forms.CheckBox
        Me.foxrev = New System.Windows.Forms.CheckBox
        Me.foxl = New System.Windows.Forms.TextBox
        Me.foxh = New System.Windows.Forms.TextBox
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.fo8eng = New System.Windows.Forms.CheckBox
        Me.fo8rev = New System.Windows.Forms.CheckBox
        Me.fo8l = New System.Windows.Forms.TextBox
        Me.fo8h = New System.Windows.Forms.TextBox
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox21 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TrackBar1 = New System.Windows.Forms.TrackBar
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "RPM: 0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(140, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Car:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(260, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Disabled"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(617, 10)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Settings"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.uf1h)
        Me.GroupBox1.Controls.Add(Me.uf1l)
        Me.GroupBox1.Controls.Add(Me.uf1rev)
        Me.GroupBox1.Controls.Add(Me.uf1eng)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 48)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(130, 100)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "UF1"
        '
        'uf1eng
        '
        Me.uf1eng.AutoSize = True
        Me.uf1eng.Location = New System.Drawing.Point(8, 22)
        Me.uf1eng.Name = "uf1eng"
        Me.uf1eng.Size = New System.Drawing.Size(59, 17)
        Me.uf1eng.TabIndex = 5
        Me.uf1eng.Text = "Engine"
        Me.uf1eng.UseVisualStyleBackColor = True
        '
        'uf1rev
        '
        Me.uf1rev.AutoSize = True
        Me.uf1rev.Location = New System.Drawing.Point(8, 46)
        Me.uf1rev.Name = "uf1rev"
        Me.uf1rev.Size = New System.Drawing.Size(79, 17)
        Me.uf1rev.TabIndex = 6
        Me.uf1rev.Text = "Rev Limiter"
        Me.uf1rev.UseVisualStyleBackColor = True
        '
        'uf1l
        '
        Me.uf1l.Location = New System.Drawing.Point(8, 70)
        Me.uf1l.Name = "uf1l"
        Me.uf1l.Size = New System.Drawing.Size(55, 20)
        Me.uf1l.TabIndex = 7
        '
        'uf1h
        '
        Me.uf1h.Location = New System.Drawing.Point(67, 70)
        Me.uf1h.Name = "uf1h"
        Me.uf1h.Size = New System.Drawing.Size(55, 20)
        Me.uf1h.TabIndex = 8
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.xfgh)
        Me.GroupBox10.Controls.Add(Me.xfgl)
        Me.GroupBox10.Controls.Add(Me.xfgrev)
        Me.GroupBox10.Controls.Add(Me.xfgeng)
        Me.GroupBox10.Location = New System.Drawing.Point(150, 48)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(130, 100)
        Me.GroupBox10.TabIndex = 9
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "XFG"
        '
        'xfgeng
        '
        Me.xfgeng.AutoSize = True
        Me.xfgeng.Location = New System.Drawing.Point(8, 22)
        Me.xfgeng.Name = "xfgeng"
        Me.xfgeng.Size = New System.Drawing.Size(59, 17)
        Me.xfgeng.TabIndex = 10
        Me.xfgeng.Text = "Engine"
        Me.xfgeng.UseVisualStyleBackColor = True
        '
        'xfgrev
        '
        Me.xfgrev.AutoSize = True
        Me.xfgrev.Location = New System.Drawing.Point(8, 46)
        Me.xfgrev.Name = "xfgrev"
        Me.xfgrev.Size = New System.Drawing.Size(79, 17)
        Me.xfgrev.TabIndex = 11
        Me.xfgrev.Text = "Rev Limiter"
        Me.xfgrev.UseVisualStyleBackColor = True
        '
        'xfgl
        '
        Me.xfgl.Location = New System.Drawing.Point(8, 70)
        Me.xfgl.Name = "xfgl"
        Me.xfgl.Size = New System.Drawing.Size(55, 20)
        Me.xfgl.TabIndex = 12
        '
        'xfgh
        '
        Me.xfgh.Location = New System.Drawing.Point(67, 70)
        Me.xfgh.Name = "xfgh"
        Me.xfgh.Size = New System.Drawing.Size(55, 20)
        Me.xfgh.TabIndex = 13
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.xrgh)
        Me.GroupBox2.Controls.Add(Me.xrgl)
        Me.GroupBox2.Controls.Add(Me.xrgrev)
        Me.GroupBox2.Controls.Add(Me.xrgeng)
        Me.GroupBox2.Location = New System.Drawing.Point(288, 48)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(130, 100)
        Me.GroupBox2.TabIndex = 14
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "XRG"
        '
        'xrgeng
        '
        Me.xrgeng.AutoSize = True
        Me.xrgeng.Location = New System.Drawing.Point(8, 22)
        Me.xrgeng.Name = "xrgeng"
        Me.xrgeng.Size = New System.Drawing.Size(59, 17)
        Me.xrgeng.TabIndex = 15
        Me.xrgeng.Text = "Engine"
        Me.xrgeng.UseVisualStyleBackColor = True
        '
        'xrgrev
        '
        Me.xrgrev.AutoSize = True
        Me.xrgrev.Location = New System.Drawing.Point(8, 46)
        Me.xrgrev.Name = "xrgrev"
        Me.xrgrev.Size = New System.Drawing.Size(79, 17)
        Me.xrgrev.TabIndex = 16
        Me.xrgrev.Text = "Rev Limiter"
        Me.xrgrev.UseVisualStyleBackColor = True
        '
        'xrgl
        '
        Me.xrgl.Location = New System.Drawing.Point(8, 70)
        Me.xrgl.Name = "xrgl"
        Me.xrgl.Size = New System.Drawing.Size(55, 20)
        Me.xrgl.TabIndex = 17
        '
        'xrgh
        '
        Me.xrgh.Location = New System.Drawing.Point(67, 70)
        Me.xrgh.Name = "xrgh"
        Me.xrgh.Size = New System.Drawing.Size(55, 20)
        Me.xrgh.TabIndex = 18
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.lx4h)
        Me.GroupBox9.Controls.Add(Me.lx4l)
        Me.GroupBox9.Controls.Add(Me.lx4rev)
        Me.GroupBox9.Controls.Add(Me.lx4eng)
        Me.GroupBox9.Location = New System.Drawing.Point(426, 48)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(130, 100)
        Me.GroupBox9.TabIndex = 19
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "LX4"
        '
        'lx4eng
        '
        Me.lx4eng.AutoSize = True
        Me.lx4eng.Location = New System.Drawing.Point(8, 22)
        Me.lx4eng.Name = "lx4eng"
        Me.lx4eng.Size = New System.Drawing.Size(59, 17)
        Me.lx4eng.TabIndex = 20
        Me.lx4eng.Text = "Engine"
        Me.lx4eng.UseVisualStyleBackColor = True
        '
        'lx4rev
        '
        Me.lx4rev.AutoSize = True
        Me.lx4rev.Location = New System.Drawing.Point(8, 46)
        Me.lx4rev.Name = "lx4rev"
        Me.lx4rev.Size = New System.Drawing.Size(79, 17)
        Me.lx4rev.TabIndex = 21
        Me.lx4rev.Text = "Rev Limiter"
        Me.lx4rev.UseVisualStyleBackColor = True
        '
        'lx4l
        '
        Me.lx4l.Location = New System.Drawing.Point(8, 70)
        Me.lx4l.Name = "lx4l"
        Me.lx4l.Size = New System.Drawing.Size(55, 20)
        Me.lx4l.TabIndex = 22
        '
        'lx4h
        '
        Me.lx4h.Location = New System.Drawing.Point(67, 70)
        Me.lx4h.Name = "lx4h"
        Me.lx4h.Size = New System.Drawing.Size(55, 20)
        Me.lx4h.TabIndex = 23
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lx6h)
        Me.GroupBox3.Controls.Add(Me.lx6l)
        Me.GroupBox3.Controls.Add(Me.lx6rev)
        Me.GroupBox3.Controls.Add(Me.lx6eng)
        Me.GroupBox3.Location = New System.Drawing.Point(564, 48)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(130, 100)
        Me.GroupBox3.TabIndex = 24
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "LX6"
        '
        'lx6eng
        '
        Me.lx6eng.AutoSize = True
        Me.lx6eng.Location = New System.Drawing.Point(8, 22)
        Me.lx6eng.Name = "lx6eng"
        Me.lx6eng.Size = New System.Drawing.Size(59, 17)
        Me.lx6eng.TabIndex = 25
        Me.lx6eng.Text = "Engine"
        Me.lx6eng.UseVisualStyleBackColor = True
        '
        'lx6rev
        '
        Me.lx6rev.AutoSize = True
        Me.lx6rev.Location = New System.Drawing.Point(8, 46)
        Me.lx6rev.Name = "lx6rev"
        Me.lx6rev.Size = New System.Drawing.Size(79, 17)
        Me.lx6rev.TabIndex = 26
        Me.lx6rev.Text = "Rev Limiter"
        Me.lx6rev.UseVisualStyleBackColor = True
        '
        'lx6l
        '
        Me.lx6l.Location = New System.Drawing.Point(8, 70)
        Me.lx6l.Name = "lx6l"
        Me.lx6l.Size = New System.Drawing.Size(55, 20)
        Me.lx6l.TabIndex = 27
        '
        'lx6h
        '
        Me.lx6h.Location = New System.Drawing.Point(67, 70)
        Me.lx6h.Name = "lx6h"
        Me.lx6h.Size = New System.Drawing.Size(55, 20)
        Me.lx6h.TabIndex = 28
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.rb4h)
        Me.GroupBox8.Controls.Add(Me.rb4l)
        Me.GroupBox8.Controls.Add(Me.rb4rev)
        Me.GroupBox8.Controls.Add(Me.rb4eng)
        Me.GroupBox8.Location = New System.Drawing.Point(12, 156)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(130, 100)
        Me.GroupBox8.TabIndex = 29
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "RB4"
        '
        'rb4eng
        '
        Me.rb4eng.AutoSize = True
        Me.rb4eng.Location = New System.Drawing.Point(8, 22)
        Me.rb4eng.Name = "rb4eng"
        Me.rb4eng.Size = New System.Drawing.Size(59, 17)
        Me.rb4eng.TabIndex = 30
        Me.rb4eng.Text = "Engine"
        Me.rb4eng.UseVisualStyleBackColor = True
        '
        'rb4rev
        '
        Me.rb4rev.AutoSize = True
        Me.rb4rev.Location = New System.Drawing.Point(8, 46)
        Me.rb4rev.Name = "rb4rev"
        Me.rb4rev.Size = New System.Drawing.Size(79, 17)
        Me.rb4rev.TabIndex = 31
        Me.rb4rev.Text = "Rev Limiter"
        Me.rb4rev.UseVisualStyleBackColor = True
        '
        'rb4l
        '
        Me.rb4l.Location = New System.Drawing.Point(8, 70)
        Me.rb4l.Name = "rb4l"
        Me.rb4l.Size = New System.Drawing.Size(55, 20)
        Me.rb4l.TabIndex = 32
        '
        'rb4h
        '
        Me.rb4h.Location = New System.Drawing.Point(67, 70)
        Me.rb4h.Name = "rb4h"
        Me.rb4h.Size = New System.Drawing.Size(55, 20)
        Me.rb4h.TabIndex = 33
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.fxoh)
        Me.GroupBox6.Controls.Add(Me.fxol)
        Me.GroupBox6.Controls.Add(Me.fxorev)
        Me.GroupBox6.Controls.Add(Me.fxoeng)
        Me.GroupBox6.Location = New System.Drawing.Point(150, 156)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(130, 100)
        Me.GroupBox6.TabIndex = 34
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "FXO"
        '
        'fxoeng
        '
        Me.fxoeng.AutoSize = True
        Me.fxoeng.Location = New System.Drawing.Point(8, 22)
        Me.fxoeng.Name = "fxoeng"
        Me.fxoeng.Size = New System.Drawing.Size(59, 17)
        Me.fxoeng.TabIndex = 35
        Me.fxoeng.Text = "Engine"
        Me.fxoeng.UseVisualStyleBackColor = True
        '
        'fxorev
        '
        Me.fxorev.AutoSize = True
        Me.fxorev.Location = New System.Drawing.Point(8, 46)
        Me.fxorev.Name = "fxorev"
        Me.fxorev.Size = New System.Drawing.Size(79, 17)
        Me.fxorev.TabIndex = 36
        Me.fxorev.Text = "Rev Limiter"
        Me.fxorev.UseVisualStyleBackColor = True
        '
        'fxol
        '
        Me.fxol.Location = New System.Drawing.Point(8, 70)
        Me.fxol.Name = "fxol"
        Me.fxol.Size = New System.Drawing.Size(55, 20)
        Me.fxol.TabIndex = 37
        '
        'fxoh
        '
        Me.fxoh.Location = New System.Drawing.Point(67, 70)
        Me.fxoh.Name = "fxoh"
        Me.fxoh.Size = New System.Drawing.Size(55, 20)
        Me.fxoh.TabIndex = 38
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.xrth)
        Me.GroupBox7.Controls.Add(Me.xrtl)
        Me.GroupBox7.Controls.Add(Me.xrtrev)
        Me.GroupBox7.Controls.Add(Me.xrteng)
        Me.GroupBox7.Location = New System.Drawing.Point(288, 156)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(130, 100)
        Me.GroupBox7.TabIndex = 39
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "XRT"
        '
        'xrteng
        '
        Me.xrteng.AutoSize = True
        Me.xrteng.Location = New System.Drawing.Point(8, 22)
        Me.xrteng.Name = "xrteng"
        Me.xrteng.Size = New System.Drawing.Size(59, 17)
        Me.xrteng.TabIndex = 40
        Me.xrteng.Text = "Engine"
        Me.xrteng.UseVisualStyleBackColor = True
        '
        'xrtrev
        '
        Me.xrtrev.AutoSize = True
        Me.xrtrev.Location = New System.Drawing.Point(8, 46)
        Me.xrtrev.Name = "xrtrev"
        Me.xrtrev.Size = New System.Drawing.Size(79, 17)
        Me.xrtrev.TabIndex = 41
        Me.xrtrev.Text = "Rev Limiter"
        Me.xrtrev.UseVisualStyleBackColor = True
        '
        'xrtl
        '
        Me.xrtl.Location = New System.Drawing.Point(8, 70)
        Me.xrtl.Name = "xrtl"
        Me.xrtl.Size = New System.Drawing.Size(55, 20)
        Me.xrtl.TabIndex = 42
        '
        'xrth
        '
        Me.xrth.Location = New System.Drawing.Point(67, 70)
        Me.xrth.Name = "xrth"
        Me.xrth.Size = New System.Drawing.Size(55, 20)
        Me.xrth.TabIndex = 43
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rach)
        Me.GroupBox5.Controls.Add(Me.racl)
        Me.GroupBox5.Controls.Add(Me.racrev)
        Me.GroupBox5.Controls.Add(Me.raceng)
        Me.GroupBox5.Location = New System.Drawing.Point(426, 156)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(130, 100)
        Me.GroupBox5.TabIndex = 44
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "RAC"
        '
        'raceng
        '
        Me.raceng.AutoSize = True
        Me.raceng.Location = New System.Drawing.Point(8, 22)
        Me.raceng.Name = "raceng"
        Me.raceng.Size = New System.Drawing.Size(59, 17)
        Me.raceng.TabIndex = 45
        Me.raceng.Text = "Engine"
        Me.raceng.UseVisualStyleBackColor = True
        '
        'racrev
        '
        Me.racrev.AutoSize = True
        Me.racrev.Location = New System.Drawing.Point(8, 46)
        Me.racrev.Name = "racrev"
        Me.racrev.Size = New System.Drawing.Size(79, 17)
        Me.racrev.TabIndex = 46
        Me.racrev.Text = "Rev Limiter"
        Me.racrev.UseVisualStyleBackColor = True
        '
        'racl
        '
        Me.racl.Location = New System.Drawing.Point(8, 70)
        Me.racl.Name = "racl"
        Me.racl.Size = New System.Drawing.Size(55, 20)
        Me.racl.TabIndex = 47
        '
        'rach
        '
        Me.rach.Location = New System.Drawing.Point(67, 70)
        Me.rach.Name = "rach"
        Me.rach.Size = New System.Drawing.Size(55, 20)
        Me.rach.TabIndex = 48
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.fz5h)
        Me.GroupBox4.Controls.Add(Me.fz5l)
        Me.GroupBox4.Controls.Add(Me.fz5rev)
        Me.GroupBox4.Controls.Add(Me.fz5eng)
        Me.GroupBox4.Location = New System.Drawing.Point(564, 156)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(130, 100)
        Me.GroupBox4.TabIndex = 49
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "FZ5"
        '
        'fz5eng
        '
        Me.fz5eng.AutoSize = True
        Me.fz5eng.Location = New System.Drawing.Point(8, 22)
        Me.fz5eng.Name = "fz5eng"
        Me.fz5eng.Size = New System.Drawing.Size(59, 17)
        Me.fz5eng.TabIndex = 50
        Me.fz5eng.Text = "Engine"
        Me.fz5eng.UseVisualStyleBackColor = True
        '
        'fz5rev
        '
        Me.fz5rev.AutoSize = True
        Me.fz5rev.Location = New System.Drawing.Point(8, 46)
        Me.fz5rev.Name = "fz5rev"
        Me.fz5rev.Size = New System.Drawing.Size(79, 17)
        Me.fz5rev.TabIndex = 51
        Me.fz5rev.Text = "Rev Limiter"
        Me.fz5rev.UseVisualStyleBackColor = True
        '
        'fz5l
        '
        Me.fz5l.Location = New System.Drawing.Point(8, 70)
        Me.fz5l.Name = "fz5l"
        Me.fz5l.Size = New System.Drawing.Size(55, 20)
        Me.fz5l.TabIndex = 52
        '
        'fz5h
        '
        Me.fz5h.Location = New System.Drawing.Point(67, 70)
        Me.fz5h.Name = "fz5h"
        Me.fz5h.Size = New System.Drawing.Size(55, 20)
        Me.fz5h.TabIndex = 53
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.ufrh)
        Me.GroupBox15.Controls.Add(Me.ufrl)
        Me.GroupBox15.Controls.Add(Me.ufrrev)
        Me.GroupBox15.Controls.Add(Me.ufreng)
        Me.GroupBox15.Location = New System.Drawing.Point(12, 264)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(130, 100)
        Me.GroupBox15.TabIndex = 54
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "UFR"
        '
        'ufreng
        '
        Me.ufreng.AutoSize = True
        Me.ufreng.Location = New System.Drawing.Point(8, 22)
        Me.ufreng.Name = "ufreng"
        Me.ufreng.Size = New System.Drawing.Size(59, 17)
        Me.ufreng.TabIndex = 55
        Me.ufreng.Text = "Engine"
        Me.ufreng.UseVisualStyleBackColor = True
        '
        'ufrrev
        '
        Me.ufrrev.AutoSize = True
        Me.ufrrev.Location = New System.Drawing.Point(8, 46)
        Me.ufrrev.Name = "ufrrev"
        Me.ufrrev.Size = New System.Drawing.Size(79, 17)
        Me.ufrrev.TabIndex = 56
        Me.ufrrev.Text = "Rev Limiter"
        Me.ufrrev.UseVisualStyleBackColor = True
        '
        'ufrl
        '
        Me.ufrl.Location = New System.Drawing.Point(8, 70)
        Me.ufrl.Name = "ufrl"
        Me.ufrl.Size = New System.Drawing.Size(55, 20)
        Me.ufrl.TabIndex = 57
        '
        'ufrh
        '
        Me.ufrh.Location = New System.Drawing.Point(67, 70)
        Me.ufrh.Name = "ufrh"
        Me.ufrh.Size = New System.Drawing.Size(55, 20)
        Me.ufrh.TabIndex = 58
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.xfrh)
        Me.GroupBox20.Controls.Add(Me.xfrl)
        Me.GroupBox20.Controls.Add(Me.xfrrev)
        Me.GroupBox20.Controls.Add(Me.xfreng)
        Me.GroupBox20.Location = New System.Drawing.Point(150, 264)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(130, 100)
        Me.GroupBox20.TabIndex = 59
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "XFR"
        '
        'xfreng
        '
        Me.xfreng.AutoSize = True
        Me.xfreng.Location = New System.Drawing.Point(8, 22)
        Me.xfreng.Name = "xfreng"
        Me.xfreng.Size = New System.Drawing.Size(59, 17)
        Me.xfreng.TabIndex = 60
        Me.xfreng.Text = "Engine"
        Me.xfreng.UseVisualStyleBackColor = True
        '
        'xfrrev
        '
        Me.xfrrev.AutoSize = True
        Me.xfrrev.Location = New System.Drawing.Point(8, 46)
        Me.xfrrev.Name = "xfrrev"
        Me.xfrrev.Size = New System.Drawing.Size(79, 17)
        Me.xfrrev.TabIndex = 61
        Me.xfrrev.Text = "Rev Limiter"
        Me.xfrrev.UseVisualStyleBackColor = True
        '
        'xfrl
        '
        Me.xfrl.Location = New System.Drawing.Point(8, 70)
        Me.xfrl.Name = "xfrl"
        Me.xfrl.Size = New System.Drawing.Size(55, 20)
        Me.xfrl.TabIndex = 62
        '
        'xfrh
        '
        Me.xfrh.Location = New System.Drawing.Point(67, 70)
        Me.xfrh.Name = "xfrh"
        Me.xfrh.Size = New System.Drawing.Size(55, 20)
        Me.xfrh.TabIndex = 63
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.fxrh)
        Me.GroupBox14.Controls.Add(Me.fxrl)
        Me.GroupBox14.Controls.Add(Me.fxrrev)
        Me.GroupBox14.Controls.Add(Me.fxreng)
        Me.GroupBox14.Location = New System.Drawing.Point(288, 264)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(130, 100)
        Me.GroupBox14.TabIndex = 64
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "FXR"
        '
        'fxreng
        '
        Me.fxreng.AutoSize = True
        Me.fxreng.Location = New System.Drawing.Point(8, 22)
        Me.fxreng.Name = "fxreng"
        Me.fxreng.Size = New System.Drawing.Size(59, 17)
        Me.fxreng.TabIndex = 65
        Me.fxreng.Text = "Engine"
        Me.fxreng.UseVisualStyleBackColor = True
        '
        'fxrrev
        '
        Me.fxrrev.AutoSize = True
        Me.fxrrev.Location = New System.Drawing.Point(8, 46)
        Me.fxrrev.Name = "fxrrev"
        Me.fxrrev.Size = New System.Drawing.Size(79, 17)
        Me.fxrrev.TabIndex = 66
        Me.fxrrev.Text = "Rev Limiter"
        Me.fxrrev.UseVisualStyleBackColor = True
        '
        'fxrl
        '
        Me.fxrl.Location = New System.Drawing.Point(8, 70)
        Me.fxrl.Name = "fxrl"
        Me.fxrl.Size = New System.Drawing.Size(55, 20)
        Me.fxrl.TabIndex = 67
        '
        'fxrh
        '
        Me.fxrh.Location = New System.Drawing.Point(67, 70)
        Me.fxrh.Name = "fxrh"
        Me.fxrh.Size = New System.Drawing.Size(55, 20)
        Me.fxrh.TabIndex = 68
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.xrrh)
        Me.GroupBox19.Controls.Add(Me.xrrl)
        Me.GroupBox19.Controls.Add(Me.xrrrev)
        Me.GroupBox19.Controls.Add(Me.xrreng)
        Me.GroupBox19.Location = New System.Drawing.Point(426, 264)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(130, 100)
        Me.GroupBox19.TabIndex = 69
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "XRR"
        '
        'xrreng
        '
        Me.xrreng.AutoSize = True
        Me.xrreng.Location = New System.Drawing.Point(8, 22)
        Me.xrreng.Name = "xrreng"
        Me.xrreng.Size = New System.Drawing.Size(59, 17)
        Me.xrreng.TabIndex = 70
        Me.xrreng.Text = "Engine"
        Me.xrreng.UseVisualStyleBackColor = True
        '
        'xrrrev
        '
        Me.xrrrev.AutoSize = True
        Me.xrrrev.Location = New System.Drawing.Point(8, 46)
        Me.xrrrev.Name = "xrrrev"
        Me.xrrrev.Size = New System.Drawing.Size(79, 17)
        Me.xrrrev.TabIndex = 71
        Me.xrrrev.Text = "Rev Limiter"
        Me.xrrrev.UseVisualStyleBackColor = True
        '
        'xrrl
        '
        Me.xrrl.Location = New System.Drawing.Point(8, 70)
        Me.xrrl.Name = "xrrl"
        Me.xrrl.Size = New System.Drawing.Size(55, 20)
        Me.xrrl.TabIndex = 72
        '
        'xrrh
        '
        Me.xrrh.Location = New System.Drawing.Point(67, 70)
        Me.xrrh.Name = "xrrh"
        Me.xrrh.Size = New System.Drawing.Size(55, 20)
        Me.xrrh.TabIndex = 73
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.fzrh)
        Me.GroupBox13.Controls.Add(Me.fzrl)
        Me.GroupBox13.Controls.Add(Me.fzrrev)
        Me.GroupBox13.Controls.Add(Me.fzreng)
        Me.GroupBox13.Location = New System.Drawing.Point(564, 264)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(130, 100)
        Me.GroupBox13.TabIndex = 74
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "FZR"
        '
        'fzreng
        '
        Me.fzreng.AutoSize = True
        Me.fzreng.Location = New System.Drawing.Point(8, 22)
        Me.fzreng.Name = "fzreng"
        Me.fzreng.Size = New System.Drawing.Size(59, 17)
        Me.fzreng.TabIndex = 75
        Me.fzreng.Text = "Engine"
        Me.fzreng.UseVisualStyleBackColor = True
        '
        'fzrrev
        '
        Me.fzrrev.AutoSize = True
        Me.fzrrev.Location = New System.Drawing.Point(8, 46)
        Me.fzrrev.Name = "fzrrev"
        Me.fzrrev.Size = New System.Drawing.Size(79, 17)
        Me.fzrrev.TabIndex = 76
        Me.fzrrev.Text = "Rev Limiter"
        Me.fzrrev.UseVisualStyleBackColor = True
        '
        'fzrl
        '
        Me.fzrl.Location = New System.Drawing.Point(8, 70)
        Me.fzrl.Name = "fzrl"
        Me.fzrl.Size = New System.Drawing.Size(55, 20)
        Me.fzrl.TabIndex = 77
        '
        'fzrh
        '
        Me.fzrh.Location = New System.Drawing.Point(67, 70)
        Me.fzrh.Name = "fzrh"
        Me.fzrh.Size = New System.Drawing.Size(55, 20)
        Me.fzrh.TabIndex = 78
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.mrth)
        Me.GroupBox18.Controls.Add(Me.mrtl)
        Me.GroupBox18.Controls.Add(Me.mrtrev)
        Me.GroupBox18.Controls.Add(Me.mrteng)
        Me.GroupBox18.Location = New System.Drawing.Point(12, 372)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(130, 100)
        Me.GroupBox18.TabIndex = 79
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "MRT"
        '
        'mrteng
        '
        Me.mrteng.AutoSize = True
        Me.mrteng.Location = New System.Drawing.Point(8, 22)
        Me.mrteng.Name = "mrteng"
        Me.mrteng.Size = New System.Drawing.Size(59, 17)
        Me.mrteng.TabIndex = 80
        Me.mrteng.Text = "Engine"
        Me.mrteng.UseVisualStyleBackColor = True
        '
        'mrtrev
        '
        Me.mrtrev.AutoSize = True
        Me.mrtrev.Location = New System.Drawing.Point(8, 46)
        Me.mrtrev.Name = "mrtrev"
        Me.mrtrev.Size = New System.Drawing.Size(79, 17)
        Me.mrtrev.TabIndex = 81
        Me.mrtrev.Text = "Rev Limiter"
        Me.mrtrev.UseVisualStyleBackColor = True
        '
        'mrtl
        '
        Me.mrtl.Location = New System.Drawing.Point(8, 70)
        Me.mrtl.Name = "mrtl"
        Me.mrtl.Size = New System.Drawing.Size(55, 20)
        Me.mrtl.TabIndex = 82
        '
        'mrth
        '
        Me.mrth.Location = New System.Drawing.Point(67, 70)
        Me.mrth.Name = "mrth"
        Me.mrth.Size = New System.Drawing.Size(55, 20)
        Me.mrth.TabIndex = 83
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.fbmh)
        Me.GroupBox12.Controls.Add(Me.fbml)
        Me.GroupBox12.Controls.Add(Me.fbmrev)
        Me.GroupBox12.Controls.Add(Me.fbmeng)
        Me.GroupBox12.Location = New System.Drawing.Point(150, 372)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(130, 100)
        Me.GroupBox12.TabIndex = 84
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "FBM"
        '
        'fbmeng
        '
        Me.fbmeng.AutoSize = True
        Me.fbmeng.Location = New System.Drawing.Point(8, 22)
        Me.fbmeng.Name = "fbmeng"
        Me.fbmeng.Size = New System.Drawing.Size(59, 17)
        Me.fbmeng.TabIndex = 85
        Me.fbmeng.Text = "Engine"
        Me.fbmeng.UseVisualStyleBackColor = True
        '
        'fbmrev
        '
        Me.fbmrev.AutoSize = True
        Me.fbmrev.Location = New System.Drawing.Point(8, 46)
        Me.fbmrev.Name = "fbmrev"
        Me.fbmrev.Size = New System.Drawing.Size(79, 17)
        Me.fbmrev.TabIndex = 86
        Me.fbmrev.Text = "Rev Limiter"
        Me.fbmrev.UseVisualStyleBackColor = True
        '
        'fbml
        '
        Me.fbml.Location = New System.Drawing.Point(8, 70)
        Me.fbml.Name = "fbml"
        Me.fbml.Size = New System.Drawing.Size(55, 20)
        Me.fbml.TabIndex = 87
        '
        'fbmh
        '
        Me.fbmh.Location = New System.Drawing.Point(67, 70)
        Me.fbmh.Name = "fbmh"
        Me.fbmh.Size = New System.Drawing.Size(55, 20)
        Me.fbmh.TabIndex = 88
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.foxh)
        Me.GroupBox17.Controls.Add(Me.foxl)
        Me.GroupBox17.Controls.Add(Me.foxrev)
        Me.GroupBox17.Controls.Add(Me.foxeng)
        Me.GroupBox17.Location = New System.Drawing.Point(288, 372)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(130, 100)
        Me.GroupBox17.TabIndex = 89
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "FOX"
        '
        'foxeng
        '
        Me.foxeng.AutoSize = True
        Me.foxeng.Location = New System.Drawing.Point(8, 22)
        Me.foxeng.Name = "foxeng"
        Me.foxeng.Size = New System.Drawing.Size(59, 17)
        Me.foxeng.TabIndex = 90
        Me.foxeng.Text = "Engine"
        Me.foxeng.UseVisualStyleBackColor = True
        '
        'foxrev
        '
        Me.foxrev.AutoSize = True
        Me.foxrev.Location = New System.Drawing.Point(8, 46)
        Me.foxrev.Name = "foxrev"
        Me.foxrev.Size = New System.Drawing.Size(79, 17)
        Me.foxrev.TabIndex = 91
        Me.foxrev.Text = "Rev Limiter"
        Me.foxrev.UseVisualStyleBackColor = True
        '
        'foxl
        '
        Me.foxl.Location = New System.Drawing.Point(8, 70)
        Me.foxl.Name = "foxl"
        Me.foxl.Size = New System.Drawing.Size(55, 20)
        Me.foxl.TabIndex = 92
        '
        'foxh
        '
        Me.foxh.Location = New System.Drawing.Point(67, 70)
        Me.foxh.Name = "foxh"
        Me.foxh.Size = New System.Drawing.Size(55, 20)
        Me.foxh.TabIndex = 93
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.fo8h)
        Me.GroupBox11.Controls.Add(Me.fo8l)
        Me.GroupBox11.Controls.Add(Me.fo8rev)
        Me.GroupBox11.Controls.Add(Me.fo8eng)
        Me.GroupBox11.Location = New System.Drawing.Point(426, 372)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(130, 100)
        Me.GroupBox11.TabIndex = 94
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "FO8"
        '
        'fo8eng
        '
        Me.fo8eng.AutoSize = True
        Me.fo8eng.Location = New System.Drawing.Point(8, 22)
        Me.fo8eng.Name = "fo8eng"
        Me.fo8eng.Size = New System.Drawing.Size(59, 17)
        Me.fo8eng.TabIndex = 95
        Me.fo8eng.Text = "Engine"
        Me.fo8eng.UseVisualStyleBackColor = True
        '
        'fo8rev
        '
        Me.fo8rev.AutoSize = True
        Me.fo8rev.Location = New System.Drawing.Point(8, 46)
        Me.fo8rev.Name = "fo8rev"
        Me.fo8rev.Size = New System.Drawing.Size(79, 17)
        Me.fo8rev.TabIndex = 96
        Me.fo8rev.Text = "Rev Limiter"
        Me.fo8rev.UseVisualStyleBackColor = True
        '
        'fo8l
        '
        Me.fo8l.Location = New System.Drawing.Point(8, 70)
        Me.fo8l.Name = "fo8l"
        Me.fo8l.Size = New System.Drawing.Size(55, 20)
        Me.fo8l.TabIndex = 97
        '
        'fo8h
        '
        Me.fo8h.Location = New System.Drawing.Point(67, 70)
        Me.fo8h.Name = "fo8h"
        Me.fo8h.Size = New System.Drawing.Size(55, 20)
        Me.fo8h.TabIndex = 98
        '
        'GroupBox16
        '
        Me.GroupBox16.Location = New System.Drawing.Point(564, 372)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(130, 100)
        Me.GroupBox16.TabIndex = 99
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(564, 384)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(118, 13)
        Me.Label4.TabIndex = 100
        Me.Label4.Text = "Boxes: low and high RPM"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(564, 404)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(0, 13)
        Me.Label7.TabIndex = 101
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.ComboBox1)
        Me.GroupBox21.Controls.Add(Me.Label6)
        Me.GroupBox21.Controls.Add(Me.ComboBox3)
        Me.GroupBox21.Controls.Add(Me.Label11)
        Me.GroupBox21.Controls.Add(Me.TextBox1)
        Me.GroupBox21.Controls.Add(Me.Label10)
        Me.GroupBox21.Controls.Add(Me.Label9)
        Me.GroupBox21.Controls.Add(Me.TrackBar1)
        Me.GroupBox21.Controls.Add(Me.Label8)
        Me.GroupBox21.Controls.Add(Me.ComboBox2)
        Me.GroupBox21.Controls.Add(Me.Label5)
        Me.GroupBox21.Location = New System.Drawing.Point(12, 486)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(682, 150)
        Me.GroupBox21.TabIndex = 102
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Settings"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(25, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Key"
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"})
        Me.ComboBox2.Location = New System.Drawing.Point(110, 26)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox2.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 70)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Delay"
        '
        'TrackBar1
        '
        Me.TrackBar1.LargeChange = 10
        Me.TrackBar1.Location = New System.Drawing.Point(104, 62)
        Me.TrackBar1.Maximum = 500
        Me.TrackBar1.Minimum = 10
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(250, 45)
        Me.TrackBar1.TabIndex = 3
        Me.TrackBar1.TickFrequency = 10
        Me.TrackBar1.Value = 170
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(360, 70)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(91, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "170 Milliseconds"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 116)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 13)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "OutGauge Port"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(110, 112)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(121, 20)
        Me.TextBox1.TabIndex = 6
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(470, 30)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(76, 13)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "Activation Key"
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"Num Lock", "Caps Lock", "Scroll Lock", "Home", "PageUp", "PageDown", "End", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"})
        Me.ComboBox3.Location = New System.Drawing.Point(553, 26)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox3.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(470, 116)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Option"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.ComboBox1.Location = New System.Drawing.Point(553, 112)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox1.TabIndex = 10
        '
        'Timer6
        '
        Me.Timer6.Enabled = True
        Me.Timer6.Interval = 1000
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(706, 648)
        Me.Controls.Add(Me.GroupBox21)
        Me.Controls.Add(Me.GroupBox11)
        Me.Controls.Add(Me.GroupBox17)
        Me.Controls.Add(Me.GroupBox12)
        Me.Controls.Add(Me.GroupBox18)
        Me.Controls.Add(Me.GroupBox13)
        Me.Controls.Add(Me.GroupBox19)
        Me.Controls.Add(Me.GroupBox14)
        Me.Controls.Add(Me.GroupBox20)
        Me.Controls.Add(Me.GroupBox15)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox16)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "RevLimiter"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents uf1eng As System.Windows.Forms.CheckBox
    Friend WithEvents uf1rev As System.Windows.Forms.CheckBox
    Friend WithEvents xrgeng As System.Windows.Forms.CheckBox
    Friend WithEvents xrgrev As System.Windows.Forms.CheckBox
    Friend WithEvents lx6eng As System.Windows.Forms.CheckBox
    Friend WithEvents lx6rev As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents raceng As System.Windows.Forms.CheckBox
    Friend WithEvents racrev As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents fxoeng As System.Windows.Forms.CheckBox
    Friend WithEvents fxorev As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents fz5eng As System.Windows.Forms.CheckBox
    Friend WithEvents fz5rev As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents xrteng As System.Windows.Forms.CheckBox
    Friend WithEvents xrtrev As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents rb4eng As System.Windows.Forms.CheckBox
    Friend WithEvents rb4rev As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents lx4eng As System.Windows.Forms.CheckBox
    Friend WithEvents lx4rev As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents xfgeng As System.Windows.Forms.CheckBox
    Friend WithEvents xfgrev As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents fo8eng As System.Windows.Forms.CheckBox
    Friend WithEvents fo8rev As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents fbmeng As System.Windows.Forms.CheckBox
    Friend WithEvents fbmrev As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents fzreng As System.Windows.Forms.CheckBox
    Friend WithEvents fzrrev As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents fxreng As System.Windows.Forms.CheckBox
    Friend WithEvents fxrrev As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents ufreng As System.Windows.Forms.CheckBox
    Friend WithEvents ufrrev As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents foxeng As System.Windows.Forms.CheckBox
    Friend WithEvents foxrev As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents mrteng As System.Windows.Forms.CheckBox
    Friend WithEvents mrtrev As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents xrreng As System.Windows.Forms.CheckBox
    Friend WithEvents xrrrev As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents xfreng As System.Windows.Forms.CheckBox
    Friend WithEvents xfrrev As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents xfgl As System.Windows.Forms.TextBox
    Friend WithEvents xfgh As System.Windows.Forms.TextBox
    Friend WithEvents uf1l As System.Windows.Forms.TextBox
    Friend WithEvents uf1h As System.Windows.Forms.TextBox
    Friend WithEvents xrgl As System.Windows.Forms.TextBox
    Friend WithEvents xrgh As System.Windows.Forms.TextBox
    Friend WithEvents lx6l As System.Windows.Forms.TextBox
    Friend WithEvents lx6h As System.Windows.Forms.TextBox
    Friend WithEvents racl As System.Windows.Forms.TextBox
    Friend WithEvents rach As System.Windows.Forms.TextBox
    Friend WithEvents fxol As System.Windows.Forms.TextBox
    Friend WithEvents fxoh As System.Windows.Forms.TextBox
    Friend WithEvents fz5l As System.Windows.Forms.TextBox
    Friend WithEvents fz5h As System.Windows.Forms.TextBox
    Friend WithEvents xrtl As System.Windows.Forms.TextBox
    Friend WithEvents xrth As System.Windows.Forms.TextBox
    Friend WithEvents rb4l As System.Windows.Forms.TextBox
    Friend WithEvents rb4h As System.Windows.Forms.TextBox
    Friend WithEvents lx4l As System.Windows.Forms.TextBox
    Friend WithEvents lx4h As System.Windows.Forms.TextBox
    Friend WithEvents fo8l As System.Windows.Forms.TextBox
    Friend WithEvents fo8h As System.Windows.Forms.TextBox
    Friend WithEvents fbml As System.Windows.Forms.TextBox
    Friend WithEvents fbmh As System.Windows.Forms.TextBox
    Friend WithEvents fzrl As System.Windows.Forms.TextBox
    Friend WithEvents fzrh As System.Windows.Forms.TextBox
    Friend WithEvents fxrl As System.Windows.Forms.TextBox
    Friend WithEvents fxrh As System.Windows.Forms.TextBox
    Friend WithEvents ufrl As System.Windows.Forms.TextBox
    Friend WithEvents ufrh As System.Windows.Forms.TextBox
    Friend WithEvents foxl As System.Windows.Forms.TextBox
    Friend WithEvents foxh As System.Windows.Forms.TextBox
    Friend WithEvents mrtl As System.Windows.Forms.TextBox

End Class
