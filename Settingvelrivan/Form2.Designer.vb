<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Button28 = New System.Windows.Forms.Button
        Me.Button26 = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.displayText = New System.Windows.Forms.Label
        Me.Button25 = New System.Windows.Forms.Button
        Me.Button24 = New System.Windows.Forms.Button
        Me.Button23 = New System.Windows.Forms.Button
        Me.Button22 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button21 = New System.Windows.Forms.Button
        Me.Button20 = New System.Windows.Forms.Button
        Me.Button19 = New System.Windows.Forms.Button
        Me.Button18 = New System.Windows.Forms.Button
        Me.Button17 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.FormSize = New System.Windows.Forms.Timer(Me.components)
        Me.FormSize2 = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextMenuStrip3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button52 = New System.Windows.Forms.Button
        Me.Button51 = New System.Windows.Forms.Button
        Me.Button50 = New System.Windows.Forms.Button
        Me.Button49 = New System.Windows.Forms.Button
        Me.Button48 = New System.Windows.Forms.Button
        Me.Button47 = New System.Windows.Forms.Button
        Me.Button46 = New System.Windows.Forms.Button
        Me.Button45 = New System.Windows.Forms.Button
        Me.Button44 = New System.Windows.Forms.Button
        Me.Button43 = New System.Windows.Forms.Button
        Me.Button42 = New System.Windows.Forms.Button
        Me.Button41 = New System.Windows.Forms.Button
        Me.Button40 = New System.Windows.Forms.Button
        Me.Button39 = New System.Windows.Forms.Button
        Me.Button38 = New System.Windows.Forms.Button
        Me.Button37 = New System.Windows.Forms.Button
        Me.Button36 = New System.Windows.Forms.Button
        Me.Button35 = New System.Windows.Forms.Button
        Me.Button34 = New System.Windows.Forms.Button
        Me.Button33 = New System.Windows.Forms.Button
        Me.Button32 = New System.Windows.Forms.Button
        Me.Button31 = New System.Windows.Forms.Button
        Me.Button30 = New System.Windows.Forms.Button
        Me.Button29 = New System.Windows.Forms.Button
        Me.Button27 = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'Button28
        '
        Me.Button28.BackColor = System.Drawing.Color.Transparent
        Me.Button28.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button28.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button28.Location = New System.Drawing.Point(292, 313)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(26, 21)
        Me.Button28.TabIndex = 63
        Me.Button28.Text = ">"
        Me.Button28.UseCompatibleTextRendering = True
        Me.Button28.UseVisualStyleBackColor = False
        '
        'Button26
        '
        Me.Button26.BackColor = System.Drawing.Color.Transparent
        Me.Button26.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button26.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button26.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button26.FlatAppearance.BorderSize = 2
        Me.Button26.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button26.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button26.Font = New System.Drawing.Font("Monotype Corsiva", 20.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button26.ForeColor = System.Drawing.Color.Black
        Me.Button26.Location = New System.Drawing.Point(237, 37)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(43, 24)
        Me.Button26.TabIndex = 62
        Me.Button26.Text = "←"
        Me.Button26.UseCompatibleTextRendering = True
        Me.Button26.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkOrchid
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.displayText)
        Me.Panel1.Location = New System.Drawing.Point(34, 32)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(197, 36)
        Me.Panel1.TabIndex = 61
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(197, 20)
        Me.Label1.TabIndex = 2
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label1.UseCompatibleTextRendering = True
        '
        'displayText
        '
        Me.displayText.BackColor = System.Drawing.Color.Transparent
        Me.displayText.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.displayText.Font = New System.Drawing.Font("Monotype Corsiva", 15.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.displayText.Location = New System.Drawing.Point(0, 20)
        Me.displayText.Name = "displayText"
        Me.displayText.Size = New System.Drawing.Size(197, 16)
        Me.displayText.TabIndex = 1
        Me.displayText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.displayText.UseCompatibleTextRendering = True
        '
        'Button25
        '
        Me.Button25.BackColor = System.Drawing.Color.Transparent
        Me.Button25.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button25.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button25.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button25.FlatAppearance.BorderSize = 2
        Me.Button25.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button25.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button25.Font = New System.Drawing.Font("Monotype Corsiva", 20.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button25.ForeColor = System.Drawing.Color.Black
        Me.Button25.Location = New System.Drawing.Point(250, 260)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(59, 38)
        Me.Button25.TabIndex = 60
        Me.Button25.Text = "tan"
        Me.Button25.UseCompatibleTextRendering = True
        Me.Button25.UseVisualStyleBackColor = False
        '
        'Button24
        '
        Me.Button24.BackColor = System.Drawing.Color.Transparent
        Me.Button24.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button24.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button24.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button24.FlatAppearance.BorderSize = 2
        Me.Button24.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button24.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button24.Font = New System.Drawing.Font("Monotype Corsiva", 20.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button24.ForeColor = System.Drawing.Color.Black
        Me.Button24.Location = New System.Drawing.Point(189, 260)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(59, 38)
        Me.Button24.TabIndex = 59
        Me.Button24.Text = "cos"
        Me.Button24.UseCompatibleTextRendering = True
        Me.Button24.UseVisualStyleBackColor = False
        '
        'Button23
        '
        Me.Button23.BackColor = System.Drawing.Color.Transparent
        Me.Button23.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button23.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button23.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button23.FlatAppearance.BorderSize = 2
        Me.Button23.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button23.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button23.Font = New System.Drawing.Font("Monotype Corsiva", 20.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button23.ForeColor = System.Drawing.Color.Black
        Me.Button23.Location = New System.Drawing.Point(129, 260)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(59, 38)
        Me.Button23.TabIndex = 58
        Me.Button23.Text = "sin"
        Me.Button23.UseCompatibleTextRendering = True
        Me.Button23.UseVisualStyleBackColor = False
        '
        'Button22
        '
        Me.Button22.BackColor = System.Drawing.Color.Transparent
        Me.Button22.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button22.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button22.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button22.FlatAppearance.BorderSize = 2
        Me.Button22.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button22.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button22.Font = New System.Drawing.Font("Monotype Corsiva", 20.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button22.ForeColor = System.Drawing.Color.Black
        Me.Button22.Location = New System.Drawing.Point(67, 260)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(59, 38)
        Me.Button22.TabIndex = 57
        Me.Button22.Text = "√"
        Me.Button22.UseCompatibleTextRendering = True
        Me.Button22.UseVisualStyleBackColor = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.Transparent
        Me.Button10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button10.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button10.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button10.FlatAppearance.BorderSize = 2
        Me.Button10.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button10.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button10.Font = New System.Drawing.Font("Monotype Corsiva", 20.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button10.ForeColor = System.Drawing.Color.Black
        Me.Button10.Location = New System.Drawing.Point(6, 260)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(59, 38)
        Me.Button10.TabIndex = 56
        Me.Button10.Text = "1/x"
        Me.Button10.UseCompatibleTextRendering = True
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Button21
        '
        Me.Button21.BackColor = System.Drawing.Color.Transparent
        Me.Button21.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button21.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button21.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button21.FlatAppearance.BorderSize = 2
        Me.Button21.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button21.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button21.Font = New System.Drawing.Font("Monotype Corsiva", 20.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button21.ForeColor = System.Drawing.Color.Black
        Me.Button21.Location = New System.Drawing.Point(250, 216)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(59, 38)
        Me.Button21.TabIndex = 55
        Me.Button21.Text = "="
        Me.Button21.UseCompatibleTextRendering = True
        Me.Button21.UseVisualStyleBackColor = False
        '
        'Button20
        '
        Me.Button20.BackColor = System.Drawing.Color.Transparent
        Me.Button20.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button20.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button20.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button20.FlatAppearance.BorderSize = 2
        Me.Button20.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button20.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button20.Font = New System.Drawing.Font("Monotype Corsiva", 20.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button20.ForeColor = System.Drawing.Color.Black
        Me.Button20.Location = New System.Drawing.Point(250, 172)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(59, 38)
        Me.Button20.TabIndex = 54
        Me.Button20.Text = "X^"
        Me.Button20.UseCompatibleTextRendering = True
        Me.Button20.UseVisualStyleBackColor = False
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.Color.Transparent
        Me.Button19.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button19.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button19.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button19.FlatAppearance.BorderSize = 2
        Me.Button19.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button19.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button19.Font = New System.Drawing.Font("Monotype Corsiva", 20.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button19.ForeColor = System.Drawing.Color.Black
        Me.Button19.Location = New System.Drawing.Point(250, 128)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(59, 38)
        Me.Button19.TabIndex = 53
        Me.Button19.Text = "%"
        Me.Button19.UseCompatibleTextRendering = True
        Me.Button19.UseVisualStyleBackColor = False
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.Color.Transparent
        Me.Button18.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button18.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button18.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button18.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button18.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button18.Font = New System.Drawing.Font("Monotype Corsiva", 20.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button18.ForeColor = System.Drawing.Color.Black
        Me.Button18.Location = New System.Drawing.Point(250, 84)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(59, 38)
        Me.Button18.TabIndex = 52
        Me.Button18.Text = "C"
        Me.Button18.UseCompatibleTextRendering = True
        Me.Button18.UseVisualStyleBackColor = False
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.Transparent
        Me.Button17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button17.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button17.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button17.FlatAppearance.BorderSize = 2
        Me.Button17.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button17.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button17.Font = New System.Drawing.Font("Monotype Corsiva", 20.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button17.ForeColor = System.Drawing.Color.Black
        Me.Button17.Location = New System.Drawing.Point(189, 216)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(59, 38)
        Me.Button17.TabIndex = 51
        Me.Button17.Text = "/"
        Me.Button17.UseCompatibleTextRendering = True
        Me.Button17.UseVisualStyleBackColor = False
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.Color.Transparent
        Me.Button16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button16.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button16.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button16.FlatAppearance.BorderSize = 2
        Me.Button16.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button16.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button16.Font = New System.Drawing.Font("Monotype Corsiva", 20.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button16.ForeColor = System.Drawing.Color.Black
        Me.Button16.Location = New System.Drawing.Point(189, 172)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(59, 38)
        Me.Button16.TabIndex = 50
        Me.Button16.Text = "*"
        Me.Button16.UseCompatibleTextRendering = True
        Me.Button16.UseVisualStyleBackColor = False
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.Transparent
        Me.Button15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button15.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button15.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button15.FlatAppearance.BorderSize = 2
        Me.Button15.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button15.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button15.Font = New System.Drawing.Font("Monotype Corsiva", 20.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button15.ForeColor = System.Drawing.Color.Black
        Me.Button15.Location = New System.Drawing.Point(189, 128)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(59, 38)
        Me.Button15.TabIndex = 49
        Me.Button15.Text = "-"
        Me.Button15.UseCompatibleTextRendering = True
        Me.Button15.UseVisualStyleBackColor = False
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.Color.Transparent
        Me.Button14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button14.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button14.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button14.FlatAppearance.BorderSize = 2
        Me.Button14.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button14.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button14.Font = New System.Drawing.Font("Monotype Corsiva", 20.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button14.ForeColor = System.Drawing.Color.Black
        Me.Button14.Location = New System.Drawing.Point(189, 84)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(59, 38)
        Me.Button14.TabIndex = 48
        Me.Button14.Text = "+"
        Me.Button14.UseCompatibleTextRendering = True
        Me.Button14.UseVisualStyleBackColor = False
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.Transparent
        Me.Button13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button13.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button13.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button13.FlatAppearance.BorderSize = 2
        Me.Button13.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button13.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button13.Font = New System.Drawing.Font("Monotype Corsiva", 20.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button13.ForeColor = System.Drawing.Color.Black
        Me.Button13.Location = New System.Drawing.Point(129, 216)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(59, 38)
        Me.Button13.TabIndex = 47
        Me.Button13.Text = "±"
        Me.Button13.UseCompatibleTextRendering = True
        Me.Button13.UseVisualStyleBackColor = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.Transparent
        Me.Button12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button12.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button12.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button12.FlatAppearance.BorderSize = 2
        Me.Button12.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button12.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button12.Font = New System.Drawing.Font("Monotype Corsiva", 20.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button12.ForeColor = System.Drawing.Color.Black
        Me.Button12.Location = New System.Drawing.Point(67, 216)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(59, 38)
        Me.Button12.TabIndex = 46
        Me.Button12.Text = ","
        Me.Button12.UseCompatibleTextRendering = True
        Me.Button12.UseVisualStyleBackColor = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.Transparent
        Me.Button11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button11.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button11.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button11.FlatAppearance.BorderSize = 2
        Me.Button11.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button11.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button11.Font = New System.Drawing.Font("Monotype Corsiva", 20.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button11.ForeColor = System.Drawing.Color.Black
        Me.Button11.Location = New System.Drawing.Point(6, 216)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(59, 38)
        Me.Button11.TabIndex = 45
        Me.Button11.Text = "0"
        Me.Button11.UseCompatibleTextRendering = True
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.Transparent
        Me.Button9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button9.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button9.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button9.FlatAppearance.BorderSize = 2
        Me.Button9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button9.Font = New System.Drawing.Font("Monotype Corsiva", 20.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button9.ForeColor = System.Drawing.Color.Black
        Me.Button9.Location = New System.Drawing.Point(129, 172)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(59, 38)
        Me.Button9.TabIndex = 44
        Me.Button9.Text = "9"
        Me.Button9.UseCompatibleTextRendering = True
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.Transparent
        Me.Button8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button8.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button8.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button8.FlatAppearance.BorderSize = 2
        Me.Button8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button8.Font = New System.Drawing.Font("Monotype Corsiva", 20.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button8.ForeColor = System.Drawing.Color.Black
        Me.Button8.Location = New System.Drawing.Point(6, 172)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(59, 38)
        Me.Button8.TabIndex = 42
        Me.Button8.Text = "7"
        Me.Button8.UseCompatibleTextRendering = True
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Transparent
        Me.Button7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button7.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button7.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button7.FlatAppearance.BorderSize = 2
        Me.Button7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button7.Font = New System.Drawing.Font("Monotype Corsiva", 20.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.Black
        Me.Button7.Location = New System.Drawing.Point(67, 172)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(59, 38)
        Me.Button7.TabIndex = 43
        Me.Button7.Text = "8"
        Me.Button7.UseCompatibleTextRendering = True
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Transparent
        Me.Button6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button6.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button6.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button6.FlatAppearance.BorderSize = 2
        Me.Button6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button6.Font = New System.Drawing.Font("Monotype Corsiva", 20.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.Black
        Me.Button6.Location = New System.Drawing.Point(129, 128)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(59, 38)
        Me.Button6.TabIndex = 41
        Me.Button6.Text = "6"
        Me.Button6.UseCompatibleTextRendering = True
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Transparent
        Me.Button5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button5.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button5.FlatAppearance.BorderSize = 2
        Me.Button5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button5.Font = New System.Drawing.Font("Monotype Corsiva", 20.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.Black
        Me.Button5.Location = New System.Drawing.Point(67, 128)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(59, 38)
        Me.Button5.TabIndex = 40
        Me.Button5.Text = "5"
        Me.Button5.UseCompatibleTextRendering = True
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Transparent
        Me.Button4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button4.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button4.FlatAppearance.BorderSize = 2
        Me.Button4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button4.Font = New System.Drawing.Font("Monotype Corsiva", 20.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.Button4.Location = New System.Drawing.Point(6, 128)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(59, 38)
        Me.Button4.TabIndex = 39
        Me.Button4.Text = "4"
        Me.Button4.UseCompatibleTextRendering = True
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Transparent
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button3.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button3.FlatAppearance.BorderSize = 2
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button3.Font = New System.Drawing.Font("Monotype Corsiva", 20.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Location = New System.Drawing.Point(128, 84)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(59, 38)
        Me.Button3.TabIndex = 38
        Me.Button3.Text = "3"
        Me.Button3.UseCompatibleTextRendering = True
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button2.FlatAppearance.BorderSize = 2
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button2.Font = New System.Drawing.Font("Monotype Corsiva", 20.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(67, 84)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(59, 38)
        Me.Button2.TabIndex = 37
        Me.Button2.Text = "2"
        Me.Button2.UseCompatibleTextRendering = True
        Me.Button2.UseVisualStyleBackColor = False
        '
        'FormSize
        '
        Me.FormSize.Interval = 1
        '
        'FormSize2
        '
        Me.FormSize2.Interval = 1
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(61, 4)
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip3.Size = New System.Drawing.Size(61, 4)
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button1.FlatAppearance.BorderSize = 2
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button1.Font = New System.Drawing.Font("Monotype Corsiva", 20.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(6, 84)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(59, 38)
        Me.Button1.TabIndex = 61
        Me.Button1.Text = "1"
        Me.Button1.UseCompatibleTextRendering = True
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button52
        '
        Me.Button52.BackColor = System.Drawing.Color.Transparent
        Me.Button52.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button52.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button52.Location = New System.Drawing.Point(609, 319)
        Me.Button52.Name = "Button52"
        Me.Button52.Size = New System.Drawing.Size(26, 21)
        Me.Button52.TabIndex = 88
        Me.Button52.Text = "<"
        Me.Button52.UseCompatibleTextRendering = True
        Me.Button52.UseVisualStyleBackColor = False
        '
        'Button51
        '
        Me.Button51.BackColor = System.Drawing.Color.Transparent
        Me.Button51.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button51.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button51.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button51.FlatAppearance.BorderSize = 2
        Me.Button51.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button51.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button51.Font = New System.Drawing.Font("Monotype Corsiva", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button51.ForeColor = System.Drawing.Color.Black
        Me.Button51.Location = New System.Drawing.Point(575, 88)
        Me.Button51.Name = "Button51"
        Me.Button51.Size = New System.Drawing.Size(59, 38)
        Me.Button51.TabIndex = 87
        Me.Button51.Text = "Xor"
        Me.Button51.UseCompatibleTextRendering = True
        Me.Button51.UseVisualStyleBackColor = False
        '
        'Button50
        '
        Me.Button50.BackColor = System.Drawing.Color.Transparent
        Me.Button50.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button50.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button50.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button50.FlatAppearance.BorderSize = 2
        Me.Button50.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button50.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button50.Font = New System.Drawing.Font("Monotype Corsiva", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button50.ForeColor = System.Drawing.Color.Black
        Me.Button50.Location = New System.Drawing.Point(514, 88)
        Me.Button50.Name = "Button50"
        Me.Button50.Size = New System.Drawing.Size(59, 38)
        Me.Button50.TabIndex = 86
        Me.Button50.Text = "Not"
        Me.Button50.UseCompatibleTextRendering = True
        Me.Button50.UseVisualStyleBackColor = False
        '
        'Button49
        '
        Me.Button49.BackColor = System.Drawing.Color.Transparent
        Me.Button49.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button49.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button49.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button49.FlatAppearance.BorderSize = 2
        Me.Button49.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button49.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button49.Font = New System.Drawing.Font("Monotype Corsiva", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button49.ForeColor = System.Drawing.Color.Black
        Me.Button49.Location = New System.Drawing.Point(454, 88)
        Me.Button49.Name = "Button49"
        Me.Button49.Size = New System.Drawing.Size(59, 38)
        Me.Button49.TabIndex = 85
        Me.Button49.Text = "Or"
        Me.Button49.UseCompatibleTextRendering = True
        Me.Button49.UseVisualStyleBackColor = False
        '
        'Button48
        '
        Me.Button48.BackColor = System.Drawing.Color.Transparent
        Me.Button48.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button48.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button48.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button48.FlatAppearance.BorderSize = 2
        Me.Button48.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button48.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button48.Font = New System.Drawing.Font("Monotype Corsiva", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button48.ForeColor = System.Drawing.Color.Black
        Me.Button48.Location = New System.Drawing.Point(394, 88)
        Me.Button48.Name = "Button48"
        Me.Button48.Size = New System.Drawing.Size(59, 38)
        Me.Button48.TabIndex = 84
        Me.Button48.Text = "And"
        Me.Button48.UseCompatibleTextRendering = True
        Me.Button48.UseVisualStyleBackColor = False
        '
        'Button47
        '
        Me.Button47.BackColor = System.Drawing.Color.Transparent
        Me.Button47.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button47.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button47.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button47.FlatAppearance.BorderSize = 2
        Me.Button47.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button47.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button47.Font = New System.Drawing.Font("Monotype Corsiva", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button47.ForeColor = System.Drawing.Color.Black
        Me.Button47.Location = New System.Drawing.Point(575, 260)
        Me.Button47.Name = "Button47"
        Me.Button47.Size = New System.Drawing.Size(59, 38)
        Me.Button47.TabIndex = 83
        Me.Button47.Text = "M-"
        Me.Button47.UseCompatibleTextRendering = True
        Me.Button47.UseVisualStyleBackColor = False
        '
        'Button46
        '
        Me.Button46.BackColor = System.Drawing.Color.Transparent
        Me.Button46.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button46.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button46.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button46.FlatAppearance.BorderSize = 2
        Me.Button46.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button46.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button46.Font = New System.Drawing.Font("Monotype Corsiva", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button46.ForeColor = System.Drawing.Color.Black
        Me.Button46.Location = New System.Drawing.Point(514, 260)
        Me.Button46.Name = "Button46"
        Me.Button46.Size = New System.Drawing.Size(59, 38)
        Me.Button46.TabIndex = 82
        Me.Button46.Text = "x!"
        Me.Button46.UseCompatibleTextRendering = True
        Me.Button46.UseVisualStyleBackColor = False
        '
        'Button45
        '
        Me.Button45.BackColor = System.Drawing.Color.Transparent
        Me.Button45.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button45.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button45.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button45.FlatAppearance.BorderSize = 2
        Me.Button45.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button45.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button45.Font = New System.Drawing.Font("Monotype Corsiva", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button45.ForeColor = System.Drawing.Color.Black
        Me.Button45.Location = New System.Drawing.Point(454, 260)
        Me.Button45.Name = "Button45"
        Me.Button45.Size = New System.Drawing.Size(59, 38)
        Me.Button45.TabIndex = 81
        Me.Button45.Text = "E"
        Me.Button45.UseCompatibleTextRendering = True
        Me.Button45.UseVisualStyleBackColor = False
        '
        'Button44
        '
        Me.Button44.BackColor = System.Drawing.Color.Transparent
        Me.Button44.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button44.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button44.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button44.FlatAppearance.BorderSize = 2
        Me.Button44.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button44.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button44.Font = New System.Drawing.Font("Monotype Corsiva", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button44.ForeColor = System.Drawing.Color.Black
        Me.Button44.Location = New System.Drawing.Point(394, 260)
        Me.Button44.Name = "Button44"
        Me.Button44.Size = New System.Drawing.Size(59, 38)
        Me.Button44.TabIndex = 80
        Me.Button44.Text = "tan-1"
        Me.Button44.UseCompatibleTextRendering = True
        Me.Button44.UseVisualStyleBackColor = False
        '
        'Button43
        '
        Me.Button43.BackColor = System.Drawing.Color.Transparent
        Me.Button43.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button43.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button43.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button43.FlatAppearance.BorderSize = 2
        Me.Button43.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button43.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button43.Font = New System.Drawing.Font("Monotype Corsiva", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button43.ForeColor = System.Drawing.Color.Black
        Me.Button43.Location = New System.Drawing.Point(334, 260)
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(59, 38)
        Me.Button43.TabIndex = 79
        Me.Button43.Text = "Tanh"
        Me.Button43.UseCompatibleTextRendering = True
        Me.Button43.UseVisualStyleBackColor = False
        '
        'Button42
        '
        Me.Button42.BackColor = System.Drawing.Color.Transparent
        Me.Button42.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button42.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button42.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button42.FlatAppearance.BorderSize = 2
        Me.Button42.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button42.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button42.Font = New System.Drawing.Font("Monotype Corsiva", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button42.ForeColor = System.Drawing.Color.Black
        Me.Button42.Location = New System.Drawing.Point(575, 216)
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(59, 38)
        Me.Button42.TabIndex = 78
        Me.Button42.Text = "M+"
        Me.Button42.UseCompatibleTextRendering = True
        Me.Button42.UseVisualStyleBackColor = False
        '
        'Button41
        '
        Me.Button41.BackColor = System.Drawing.Color.Transparent
        Me.Button41.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button41.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button41.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button41.FlatAppearance.BorderSize = 2
        Me.Button41.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button41.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button41.Font = New System.Drawing.Font("Monotype Corsiva", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button41.ForeColor = System.Drawing.Color.Black
        Me.Button41.Location = New System.Drawing.Point(514, 216)
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(59, 38)
        Me.Button41.TabIndex = 77
        Me.Button41.Text = "nPr"
        Me.Button41.UseCompatibleTextRendering = True
        Me.Button41.UseVisualStyleBackColor = False
        '
        'Button40
        '
        Me.Button40.BackColor = System.Drawing.Color.Transparent
        Me.Button40.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button40.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button40.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button40.FlatAppearance.BorderSize = 2
        Me.Button40.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button40.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button40.Font = New System.Drawing.Font("Monotype Corsiva", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button40.ForeColor = System.Drawing.Color.Black
        Me.Button40.Location = New System.Drawing.Point(454, 216)
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(59, 38)
        Me.Button40.TabIndex = 76
        Me.Button40.Text = "Trunc"
        Me.Button40.UseCompatibleTextRendering = True
        Me.Button40.UseVisualStyleBackColor = False
        '
        'Button39
        '
        Me.Button39.BackColor = System.Drawing.Color.Transparent
        Me.Button39.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button39.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button39.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button39.FlatAppearance.BorderSize = 2
        Me.Button39.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button39.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button39.Font = New System.Drawing.Font("Monotype Corsiva", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button39.ForeColor = System.Drawing.Color.Black
        Me.Button39.Location = New System.Drawing.Point(394, 216)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(59, 38)
        Me.Button39.TabIndex = 75
        Me.Button39.Text = "cos-1"
        Me.Button39.UseCompatibleTextRendering = True
        Me.Button39.UseVisualStyleBackColor = False
        '
        'Button38
        '
        Me.Button38.BackColor = System.Drawing.Color.Transparent
        Me.Button38.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button38.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button38.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button38.FlatAppearance.BorderSize = 2
        Me.Button38.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button38.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button38.Font = New System.Drawing.Font("Monotype Corsiva", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button38.ForeColor = System.Drawing.Color.Black
        Me.Button38.Location = New System.Drawing.Point(334, 216)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(59, 38)
        Me.Button38.TabIndex = 74
        Me.Button38.Text = "Cosh"
        Me.Button38.UseCompatibleTextRendering = True
        Me.Button38.UseVisualStyleBackColor = False
        '
        'Button37
        '
        Me.Button37.BackColor = System.Drawing.Color.Transparent
        Me.Button37.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button37.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button37.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button37.FlatAppearance.BorderSize = 2
        Me.Button37.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button37.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button37.Font = New System.Drawing.Font("Monotype Corsiva", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button37.ForeColor = System.Drawing.Color.Black
        Me.Button37.Location = New System.Drawing.Point(575, 172)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(59, 38)
        Me.Button37.TabIndex = 73
        Me.Button37.Text = "M"
        Me.Button37.UseCompatibleTextRendering = True
        Me.Button37.UseVisualStyleBackColor = False
        '
        'Button36
        '
        Me.Button36.BackColor = System.Drawing.Color.Transparent
        Me.Button36.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button36.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button36.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button36.FlatAppearance.BorderSize = 2
        Me.Button36.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button36.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button36.Font = New System.Drawing.Font("Monotype Corsiva", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button36.ForeColor = System.Drawing.Color.Black
        Me.Button36.Location = New System.Drawing.Point(514, 172)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(59, 38)
        Me.Button36.TabIndex = 72
        Me.Button36.Text = "nCr"
        Me.Button36.UseCompatibleTextRendering = True
        Me.Button36.UseVisualStyleBackColor = False
        '
        'Button35
        '
        Me.Button35.BackColor = System.Drawing.Color.Transparent
        Me.Button35.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button35.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button35.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button35.FlatAppearance.BorderSize = 2
        Me.Button35.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button35.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button35.Font = New System.Drawing.Font("Monotype Corsiva", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button35.ForeColor = System.Drawing.Color.Black
        Me.Button35.Location = New System.Drawing.Point(454, 172)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(59, 38)
        Me.Button35.TabIndex = 71
        Me.Button35.Text = "Floor"
        Me.Button35.UseCompatibleTextRendering = True
        Me.Button35.UseVisualStyleBackColor = False
        '
        'Button34
        '
        Me.Button34.BackColor = System.Drawing.Color.Transparent
        Me.Button34.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button34.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button34.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button34.FlatAppearance.BorderSize = 2
        Me.Button34.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button34.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button34.Font = New System.Drawing.Font("Monotype Corsiva", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button34.ForeColor = System.Drawing.Color.Black
        Me.Button34.Location = New System.Drawing.Point(394, 172)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(59, 38)
        Me.Button34.TabIndex = 70
        Me.Button34.Text = "sin-1"
        Me.Button34.UseCompatibleTextRendering = True
        Me.Button34.UseVisualStyleBackColor = False
        '
        'Button33
        '
        Me.Button33.BackColor = System.Drawing.Color.Transparent
        Me.Button33.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button33.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button33.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button33.FlatAppearance.BorderSize = 2
        Me.Button33.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button33.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button33.Font = New System.Drawing.Font("Monotype Corsiva", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button33.ForeColor = System.Drawing.Color.Black
        Me.Button33.Location = New System.Drawing.Point(334, 172)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(59, 38)
        Me.Button33.TabIndex = 69
        Me.Button33.Text = "Sinh"
        Me.Button33.UseCompatibleTextRendering = True
        Me.Button33.UseVisualStyleBackColor = False
        '
        'Button32
        '
        Me.Button32.BackColor = System.Drawing.Color.Transparent
        Me.Button32.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button32.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button32.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button32.FlatAppearance.BorderSize = 2
        Me.Button32.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button32.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button32.Font = New System.Drawing.Font("Monotype Corsiva", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button32.ForeColor = System.Drawing.Color.Black
        Me.Button32.Location = New System.Drawing.Point(575, 128)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(59, 38)
        Me.Button32.TabIndex = 68
        Me.Button32.Text = "In"
        Me.Button32.UseCompatibleTextRendering = True
        Me.Button32.UseVisualStyleBackColor = False
        '
        'Button31
        '
        Me.Button31.BackColor = System.Drawing.Color.Transparent
        Me.Button31.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button31.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button31.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button31.FlatAppearance.BorderSize = 2
        Me.Button31.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button31.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button31.Font = New System.Drawing.Font("Monotype Corsiva", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button31.ForeColor = System.Drawing.Color.Black
        Me.Button31.Location = New System.Drawing.Point(514, 128)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(59, 38)
        Me.Button31.TabIndex = 67
        Me.Button31.Text = "log"
        Me.Button31.UseCompatibleTextRendering = True
        Me.Button31.UseVisualStyleBackColor = False
        '
        'Button30
        '
        Me.Button30.BackColor = System.Drawing.Color.Transparent
        Me.Button30.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button30.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button30.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button30.FlatAppearance.BorderSize = 2
        Me.Button30.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button30.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button30.Font = New System.Drawing.Font("Monotype Corsiva", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button30.ForeColor = System.Drawing.Color.Black
        Me.Button30.Location = New System.Drawing.Point(454, 128)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(59, 38)
        Me.Button30.TabIndex = 66
        Me.Button30.Text = "Round"
        Me.Button30.UseCompatibleTextRendering = True
        Me.Button30.UseVisualStyleBackColor = False
        '
        'Button29
        '
        Me.Button29.BackColor = System.Drawing.Color.Transparent
        Me.Button29.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button29.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button29.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button29.FlatAppearance.BorderSize = 2
        Me.Button29.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button29.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button29.Font = New System.Drawing.Font("Monotype Corsiva", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button29.ForeColor = System.Drawing.Color.Black
        Me.Button29.Location = New System.Drawing.Point(394, 128)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(59, 38)
        Me.Button29.TabIndex = 65
        Me.Button29.Text = "Ceil"
        Me.Button29.UseCompatibleTextRendering = True
        Me.Button29.UseVisualStyleBackColor = False
        '
        'Button27
        '
        Me.Button27.BackColor = System.Drawing.Color.Transparent
        Me.Button27.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button27.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button27.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button27.FlatAppearance.BorderSize = 2
        Me.Button27.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button27.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button27.Font = New System.Drawing.Font("Monotype Corsiva", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button27.ForeColor = System.Drawing.Color.Black
        Me.Button27.Location = New System.Drawing.Point(334, 128)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(59, 38)
        Me.Button27.TabIndex = 64
        Me.Button27.Text = "PI"
        Me.Button27.UseCompatibleTextRendering = True
        Me.Button27.UseVisualStyleBackColor = False
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(322, 342)
        Me.Controls.Add(Me.Button52)
        Me.Controls.Add(Me.Button51)
        Me.Controls.Add(Me.Button50)
        Me.Controls.Add(Me.Button49)
        Me.Controls.Add(Me.Button48)
        Me.Controls.Add(Me.Button47)
        Me.Controls.Add(Me.Button46)
        Me.Controls.Add(Me.Button45)
        Me.Controls.Add(Me.Button44)
        Me.Controls.Add(Me.Button43)
        Me.Controls.Add(Me.Button42)
        Me.Controls.Add(Me.Button41)
        Me.Controls.Add(Me.Button40)
        Me.Controls.Add(Me.Button39)
        Me.Controls.Add(Me.Button38)
        Me.Controls.Add(Me.Button37)
        Me.Controls.Add(Me.Button36)
        Me.Controls.Add(Me.Button35)
        Me.Controls.Add(Me.Button34)
        Me.Controls.Add(Me.Button33)
        Me.Controls.Add(Me.Button32)
        Me.Controls.Add(Me.Button31)
        Me.Controls.Add(Me.Button30)
        Me.Controls.Add(Me.Button29)
        Me.Controls.Add(Me.Button27)
        Me.Controls.Add(Me.Button28)
        Me.Controls.Add(Me.Button26)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button25)
        Me.Controls.Add(Me.Button24)
        Me.Controls.Add(Me.Button23)
        Me.Controls.Add(Me.Button22)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button21)
        Me.Controls.Add(Me.Button20)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Form2"
        Me.Text = "Калькулятор(баз)"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
