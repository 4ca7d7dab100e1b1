<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class graphics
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(graphics))
        Me.stick_front = New System.Windows.Forms.PictureBox()
        Me.stick_back = New System.Windows.Forms.PictureBox()
        Me.pb_cast_gotfocus = New System.Windows.Forms.PictureBox()
        Me.pb_cast_disabled = New System.Windows.Forms.PictureBox()
        Me.pb_cast_enabled = New System.Windows.Forms.PictureBox()
        Me.pb_red = New System.Windows.Forms.PictureBox()
        Me.pb_green = New System.Windows.Forms.PictureBox()
        Me.pb_green_captured = New System.Windows.Forms.PictureBox()
        Me.pb_red_captured = New System.Windows.Forms.PictureBox()
        Me.placeholder = New System.Windows.Forms.PictureBox()
        Me.pb_green65 = New System.Windows.Forms.PictureBox()
        Me.pb_grey65 = New System.Windows.Forms.PictureBox()
        Me.pb_red65 = New System.Windows.Forms.PictureBox()
        Me.pb_new_game_gotfocus = New System.Windows.Forms.PictureBox()
        Me.pb_new_game_active = New System.Windows.Forms.PictureBox()
        Me.pb_placeholder = New System.Windows.Forms.PictureBox()
        CType(Me.stick_front, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stick_back, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_cast_gotfocus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_cast_disabled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_cast_enabled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_red, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_green, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_green_captured, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_red_captured, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.placeholder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_green65, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_grey65, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_red65, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_new_game_gotfocus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_new_game_active, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_placeholder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'stick_front
        '
        Me.stick_front.BackColor = System.Drawing.Color.Transparent
        Me.stick_front.Image = CType(resources.GetObject("stick_front.Image"), System.Drawing.Image)
        Me.stick_front.Location = New System.Drawing.Point(12, 12)
        Me.stick_front.Name = "stick_front"
        Me.stick_front.Size = New System.Drawing.Size(170, 22)
        Me.stick_front.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.stick_front.TabIndex = 114
        Me.stick_front.TabStop = False
        '
        'stick_back
        '
        Me.stick_back.BackColor = System.Drawing.Color.Transparent
        Me.stick_back.Image = CType(resources.GetObject("stick_back.Image"), System.Drawing.Image)
        Me.stick_back.Location = New System.Drawing.Point(12, 40)
        Me.stick_back.Name = "stick_back"
        Me.stick_back.Size = New System.Drawing.Size(170, 22)
        Me.stick_back.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.stick_back.TabIndex = 113
        Me.stick_back.TabStop = False
        '
        'pb_cast_gotfocus
        '
        Me.pb_cast_gotfocus.Image = CType(resources.GetObject("pb_cast_gotfocus.Image"), System.Drawing.Image)
        Me.pb_cast_gotfocus.Location = New System.Drawing.Point(208, 44)
        Me.pb_cast_gotfocus.Name = "pb_cast_gotfocus"
        Me.pb_cast_gotfocus.Size = New System.Drawing.Size(135, 26)
        Me.pb_cast_gotfocus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pb_cast_gotfocus.TabIndex = 568
        Me.pb_cast_gotfocus.TabStop = False
        '
        'pb_cast_disabled
        '
        Me.pb_cast_disabled.Image = CType(resources.GetObject("pb_cast_disabled.Image"), System.Drawing.Image)
        Me.pb_cast_disabled.Location = New System.Drawing.Point(208, 76)
        Me.pb_cast_disabled.Name = "pb_cast_disabled"
        Me.pb_cast_disabled.Size = New System.Drawing.Size(135, 26)
        Me.pb_cast_disabled.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pb_cast_disabled.TabIndex = 567
        Me.pb_cast_disabled.TabStop = False
        '
        'pb_cast_enabled
        '
        Me.pb_cast_enabled.Image = CType(resources.GetObject("pb_cast_enabled.Image"), System.Drawing.Image)
        Me.pb_cast_enabled.Location = New System.Drawing.Point(208, 12)
        Me.pb_cast_enabled.Name = "pb_cast_enabled"
        Me.pb_cast_enabled.Size = New System.Drawing.Size(135, 26)
        Me.pb_cast_enabled.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pb_cast_enabled.TabIndex = 566
        Me.pb_cast_enabled.TabStop = False
        '
        'pb_red
        '
        Me.pb_red.BackColor = System.Drawing.Color.Transparent
        Me.pb_red.Image = CType(resources.GetObject("pb_red.Image"), System.Drawing.Image)
        Me.pb_red.Location = New System.Drawing.Point(25, 123)
        Me.pb_red.Name = "pb_red"
        Me.pb_red.Size = New System.Drawing.Size(50, 50)
        Me.pb_red.TabIndex = 647
        Me.pb_red.TabStop = False
        '
        'pb_green
        '
        Me.pb_green.BackColor = System.Drawing.Color.Transparent
        Me.pb_green.Image = CType(resources.GetObject("pb_green.Image"), System.Drawing.Image)
        Me.pb_green.Location = New System.Drawing.Point(91, 123)
        Me.pb_green.Name = "pb_green"
        Me.pb_green.Size = New System.Drawing.Size(50, 50)
        Me.pb_green.TabIndex = 648
        Me.pb_green.TabStop = False
        '
        'pb_green_captured
        '
        Me.pb_green_captured.BackColor = System.Drawing.Color.Transparent
        Me.pb_green_captured.Image = CType(resources.GetObject("pb_green_captured.Image"), System.Drawing.Image)
        Me.pb_green_captured.Location = New System.Drawing.Point(277, 123)
        Me.pb_green_captured.Name = "pb_green_captured"
        Me.pb_green_captured.Size = New System.Drawing.Size(50, 50)
        Me.pb_green_captured.TabIndex = 649
        Me.pb_green_captured.TabStop = False
        '
        'pb_red_captured
        '
        Me.pb_red_captured.BackColor = System.Drawing.Color.Transparent
        Me.pb_red_captured.Image = CType(resources.GetObject("pb_red_captured.Image"), System.Drawing.Image)
        Me.pb_red_captured.Location = New System.Drawing.Point(208, 123)
        Me.pb_red_captured.Name = "pb_red_captured"
        Me.pb_red_captured.Size = New System.Drawing.Size(50, 50)
        Me.pb_red_captured.TabIndex = 650
        Me.pb_red_captured.TabStop = False
        '
        'placeholder
        '
        Me.placeholder.BackColor = System.Drawing.Color.Transparent
        Me.placeholder.Image = CType(resources.GetObject("placeholder.Image"), System.Drawing.Image)
        Me.placeholder.Location = New System.Drawing.Point(147, 123)
        Me.placeholder.Name = "placeholder"
        Me.placeholder.Size = New System.Drawing.Size(50, 50)
        Me.placeholder.TabIndex = 651
        Me.placeholder.TabStop = False
        '
        'pb_green65
        '
        Me.pb_green65.BackColor = System.Drawing.Color.Transparent
        Me.pb_green65.Image = CType(resources.GetObject("pb_green65.Image"), System.Drawing.Image)
        Me.pb_green65.Location = New System.Drawing.Point(388, 20)
        Me.pb_green65.Name = "pb_green65"
        Me.pb_green65.Size = New System.Drawing.Size(65, 65)
        Me.pb_green65.TabIndex = 652
        Me.pb_green65.TabStop = False
        '
        'pb_grey65
        '
        Me.pb_grey65.BackColor = System.Drawing.Color.Transparent
        Me.pb_grey65.Image = CType(resources.GetObject("pb_grey65.Image"), System.Drawing.Image)
        Me.pb_grey65.Location = New System.Drawing.Point(530, 20)
        Me.pb_grey65.Name = "pb_grey65"
        Me.pb_grey65.Size = New System.Drawing.Size(65, 65)
        Me.pb_grey65.TabIndex = 653
        Me.pb_grey65.TabStop = False
        '
        'pb_red65
        '
        Me.pb_red65.BackColor = System.Drawing.Color.Transparent
        Me.pb_red65.Image = CType(resources.GetObject("pb_red65.Image"), System.Drawing.Image)
        Me.pb_red65.Location = New System.Drawing.Point(459, 20)
        Me.pb_red65.Name = "pb_red65"
        Me.pb_red65.Size = New System.Drawing.Size(65, 65)
        Me.pb_red65.TabIndex = 654
        Me.pb_red65.TabStop = False
        '
        'pb_new_game_gotfocus
        '
        Me.pb_new_game_gotfocus.Image = CType(resources.GetObject("pb_new_game_gotfocus.Image"), System.Drawing.Image)
        Me.pb_new_game_gotfocus.Location = New System.Drawing.Point(357, 155)
        Me.pb_new_game_gotfocus.Name = "pb_new_game_gotfocus"
        Me.pb_new_game_gotfocus.Size = New System.Drawing.Size(107, 26)
        Me.pb_new_game_gotfocus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pb_new_game_gotfocus.TabIndex = 656
        Me.pb_new_game_gotfocus.TabStop = False
        '
        'pb_new_game_active
        '
        Me.pb_new_game_active.Image = CType(resources.GetObject("pb_new_game_active.Image"), System.Drawing.Image)
        Me.pb_new_game_active.Location = New System.Drawing.Point(357, 123)
        Me.pb_new_game_active.Name = "pb_new_game_active"
        Me.pb_new_game_active.Size = New System.Drawing.Size(107, 26)
        Me.pb_new_game_active.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pb_new_game_active.TabIndex = 655
        Me.pb_new_game_active.TabStop = False
        '
        'pb_placeholder
        '
        Me.pb_placeholder.BackColor = System.Drawing.Color.Transparent
        Me.pb_placeholder.Image = CType(resources.GetObject("pb_placeholder.Image"), System.Drawing.Image)
        Me.pb_placeholder.Location = New System.Drawing.Point(25, 190)
        Me.pb_placeholder.Name = "pb_placeholder"
        Me.pb_placeholder.Size = New System.Drawing.Size(50, 50)
        Me.pb_placeholder.TabIndex = 657
        Me.pb_placeholder.TabStop = False
        '
        'graphics
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(630, 358)
        Me.Controls.Add(Me.pb_placeholder)
        Me.Controls.Add(Me.pb_new_game_gotfocus)
        Me.Controls.Add(Me.pb_new_game_active)
        Me.Controls.Add(Me.pb_red65)
        Me.Controls.Add(Me.pb_grey65)
        Me.Controls.Add(Me.pb_green65)
        Me.Controls.Add(Me.placeholder)
        Me.Controls.Add(Me.pb_red_captured)
        Me.Controls.Add(Me.pb_green_captured)
        Me.Controls.Add(Me.pb_green)
        Me.Controls.Add(Me.pb_red)
        Me.Controls.Add(Me.pb_cast_gotfocus)
        Me.Controls.Add(Me.pb_cast_disabled)
        Me.Controls.Add(Me.pb_cast_enabled)
        Me.Controls.Add(Me.stick_front)
        Me.Controls.Add(Me.stick_back)
        Me.Name = "graphics"
        Me.Text = "graphics"
        CType(Me.stick_front, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stick_back, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_cast_gotfocus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_cast_disabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_cast_enabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_red, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_green, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_green_captured, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_red_captured, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.placeholder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_green65, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_grey65, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_red65, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_new_game_gotfocus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_new_game_active, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_placeholder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents stick_front As PictureBox
    Friend WithEvents stick_back As PictureBox
    Friend WithEvents pb_cast_gotfocus As PictureBox
    Friend WithEvents pb_cast_disabled As PictureBox
    Friend WithEvents pb_cast_enabled As PictureBox
    Friend WithEvents pb_red As PictureBox
    Friend WithEvents pb_green As PictureBox
    Friend WithEvents pb_green_captured As PictureBox
    Friend WithEvents pb_red_captured As PictureBox
    Friend WithEvents placeholder As PictureBox
    Friend WithEvents pb_green65 As PictureBox
    Friend WithEvents pb_grey65 As PictureBox
    Friend WithEvents pb_red65 As PictureBox
    Friend WithEvents pb_new_game_gotfocus As PictureBox
    Friend WithEvents pb_new_game_active As PictureBox
    Friend WithEvents pb_placeholder As PictureBox
End Class
