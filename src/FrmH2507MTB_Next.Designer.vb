<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmH2507MTB_Next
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Btn01 = New System.Windows.Forms.Button()
        Me.Btn02 = New System.Windows.Forms.Button()
        Me.Btn03 = New System.Windows.Forms.Button()
        Me.Btn04 = New System.Windows.Forms.Button()
        Me.Btn05 = New System.Windows.Forms.Button()
        Me.Btn06 = New System.Windows.Forms.Button()
        Me.Btn07 = New System.Windows.Forms.Button()
        Me.Btn08 = New System.Windows.Forms.Button()
        Me.Btn09 = New System.Windows.Forms.Button()
        Me.Btn10 = New System.Windows.Forms.Button()
        Me.Btn11 = New System.Windows.Forms.Button()
        Me.Btn12 = New System.Windows.Forms.Button()
        Me.Btn13 = New System.Windows.Forms.Button()
        Me.Btn14 = New System.Windows.Forms.Button()
        Me.Btn15 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Btn00 = New System.Windows.Forms.Button()
        Me.btn96 = New System.Windows.Forms.Button()
        Me.btn95 = New System.Windows.Forms.Button()
        Me.btn94 = New System.Windows.Forms.Button()
        Me.btn93 = New System.Windows.Forms.Button()
        Me.btn92 = New System.Windows.Forms.Button()
        Me.btn91 = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btn16 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(3, 2)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(437, 50)
        Me.Panel1.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(4, 4)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 44)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "分析中"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(158, 4)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(272, 44)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "次 分 析 種 別"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn01
        '
        Me.Btn01.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn01.ForeColor = System.Drawing.Color.Blue
        Me.Btn01.Location = New System.Drawing.Point(164, 118)
        Me.Btn01.Name = "Btn01"
        Me.Btn01.Size = New System.Drawing.Size(130, 38)
        Me.Btn01.TabIndex = 1
        Me.Btn01.Text = "店舗"
        Me.Btn01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn01.UseVisualStyleBackColor = True
        '
        'Btn02
        '
        Me.Btn02.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn02.ForeColor = System.Drawing.Color.Blue
        Me.Btn02.Location = New System.Drawing.Point(164, 158)
        Me.Btn02.Name = "Btn02"
        Me.Btn02.Size = New System.Drawing.Size(130, 38)
        Me.Btn02.TabIndex = 2
        Me.Btn02.Text = "Button2"
        Me.Btn02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn02.UseVisualStyleBackColor = True
        '
        'Btn03
        '
        Me.Btn03.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn03.ForeColor = System.Drawing.Color.Blue
        Me.Btn03.Location = New System.Drawing.Point(164, 198)
        Me.Btn03.Name = "Btn03"
        Me.Btn03.Size = New System.Drawing.Size(130, 38)
        Me.Btn03.TabIndex = 3
        Me.Btn03.Text = "Button3"
        Me.Btn03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn03.UseVisualStyleBackColor = True
        '
        'Btn04
        '
        Me.Btn04.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn04.ForeColor = System.Drawing.Color.Blue
        Me.Btn04.Location = New System.Drawing.Point(164, 238)
        Me.Btn04.Name = "Btn04"
        Me.Btn04.Size = New System.Drawing.Size(130, 38)
        Me.Btn04.TabIndex = 4
        Me.Btn04.Text = "Button4"
        Me.Btn04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn04.UseVisualStyleBackColor = True
        '
        'Btn05
        '
        Me.Btn05.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn05.ForeColor = System.Drawing.Color.Blue
        Me.Btn05.Location = New System.Drawing.Point(164, 278)
        Me.Btn05.Name = "Btn05"
        Me.Btn05.Size = New System.Drawing.Size(130, 38)
        Me.Btn05.TabIndex = 5
        Me.Btn05.Text = "Button5"
        Me.Btn05.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn05.UseVisualStyleBackColor = True
        '
        'Btn06
        '
        Me.Btn06.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn06.ForeColor = System.Drawing.Color.Blue
        Me.Btn06.Location = New System.Drawing.Point(164, 318)
        Me.Btn06.Name = "Btn06"
        Me.Btn06.Size = New System.Drawing.Size(130, 38)
        Me.Btn06.TabIndex = 6
        Me.Btn06.Text = "Button6"
        Me.Btn06.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn06.UseVisualStyleBackColor = True
        '
        'Btn07
        '
        Me.Btn07.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn07.ForeColor = System.Drawing.Color.Blue
        Me.Btn07.Location = New System.Drawing.Point(164, 358)
        Me.Btn07.Name = "Btn07"
        Me.Btn07.Size = New System.Drawing.Size(130, 38)
        Me.Btn07.TabIndex = 7
        Me.Btn07.Text = "Button7"
        Me.Btn07.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn07.UseVisualStyleBackColor = True
        '
        'Btn08
        '
        Me.Btn08.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn08.ForeColor = System.Drawing.Color.Green
        Me.Btn08.Location = New System.Drawing.Point(300, 78)
        Me.Btn08.Name = "Btn08"
        Me.Btn08.Size = New System.Drawing.Size(130, 38)
        Me.Btn08.TabIndex = 8
        Me.Btn08.Text = "Button8"
        Me.Btn08.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn08.UseVisualStyleBackColor = True
        '
        'Btn09
        '
        Me.Btn09.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn09.ForeColor = System.Drawing.Color.Green
        Me.Btn09.Location = New System.Drawing.Point(300, 118)
        Me.Btn09.Name = "Btn09"
        Me.Btn09.Size = New System.Drawing.Size(130, 38)
        Me.Btn09.TabIndex = 9
        Me.Btn09.Text = "Button9"
        Me.Btn09.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn09.UseVisualStyleBackColor = True
        '
        'Btn10
        '
        Me.Btn10.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn10.ForeColor = System.Drawing.Color.Green
        Me.Btn10.Location = New System.Drawing.Point(300, 158)
        Me.Btn10.Name = "Btn10"
        Me.Btn10.Size = New System.Drawing.Size(130, 38)
        Me.Btn10.TabIndex = 10
        Me.Btn10.Text = "Button10"
        Me.Btn10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn10.UseVisualStyleBackColor = True
        '
        'Btn11
        '
        Me.Btn11.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn11.ForeColor = System.Drawing.Color.Green
        Me.Btn11.Location = New System.Drawing.Point(300, 198)
        Me.Btn11.Name = "Btn11"
        Me.Btn11.Size = New System.Drawing.Size(130, 38)
        Me.Btn11.TabIndex = 11
        Me.Btn11.Text = "Button11"
        Me.Btn11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn11.UseVisualStyleBackColor = True
        '
        'Btn12
        '
        Me.Btn12.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn12.ForeColor = System.Drawing.Color.Green
        Me.Btn12.Location = New System.Drawing.Point(300, 238)
        Me.Btn12.Name = "Btn12"
        Me.Btn12.Size = New System.Drawing.Size(130, 38)
        Me.Btn12.TabIndex = 12
        Me.Btn12.Text = "Button12"
        Me.Btn12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn12.UseVisualStyleBackColor = True
        '
        'Btn13
        '
        Me.Btn13.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn13.ForeColor = System.Drawing.Color.Green
        Me.Btn13.Location = New System.Drawing.Point(300, 278)
        Me.Btn13.Name = "Btn13"
        Me.Btn13.Size = New System.Drawing.Size(130, 38)
        Me.Btn13.TabIndex = 13
        Me.Btn13.Text = "Button13"
        Me.Btn13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn13.UseVisualStyleBackColor = True
        '
        'Btn14
        '
        Me.Btn14.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn14.ForeColor = System.Drawing.Color.Green
        Me.Btn14.Location = New System.Drawing.Point(300, 318)
        Me.Btn14.Name = "Btn14"
        Me.Btn14.Size = New System.Drawing.Size(130, 38)
        Me.Btn14.TabIndex = 14
        Me.Btn14.Text = "Button14"
        Me.Btn14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn14.UseVisualStyleBackColor = True
        '
        'Btn15
        '
        Me.Btn15.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn15.ForeColor = System.Drawing.Color.Green
        Me.Btn15.Location = New System.Drawing.Point(300, 358)
        Me.Btn15.Name = "Btn15"
        Me.Btn15.Size = New System.Drawing.Size(130, 38)
        Me.Btn15.TabIndex = 15
        Me.Btn15.Text = "Button15"
        Me.Btn15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn15.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Btn00)
        Me.Panel2.Location = New System.Drawing.Point(0, 444)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(435, 50)
        Me.Panel2.TabIndex = 1
        '
        'Btn00
        '
        Me.Btn00.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Btn00.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn00.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Btn00.Location = New System.Drawing.Point(17, 6)
        Me.Btn00.Name = "Btn00"
        Me.Btn00.Size = New System.Drawing.Size(125, 38)
        Me.Btn00.TabIndex = 16
        Me.Btn00.Text = "F1   戻る"
        Me.Btn00.UseVisualStyleBackColor = False
        '
        'btn96
        '
        Me.btn96.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn96.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn96.Location = New System.Drawing.Point(16, 262)
        Me.btn96.Name = "btn96"
        Me.btn96.Size = New System.Drawing.Size(130, 38)
        Me.btn96.TabIndex = 21
        Me.btn96.Text = "Button6"
        Me.btn96.UseVisualStyleBackColor = True
        '
        'btn95
        '
        Me.btn95.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn95.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn95.Location = New System.Drawing.Point(16, 222)
        Me.btn95.Name = "btn95"
        Me.btn95.Size = New System.Drawing.Size(130, 38)
        Me.btn95.TabIndex = 20
        Me.btn95.Text = "Button5"
        Me.btn95.UseVisualStyleBackColor = True
        '
        'btn94
        '
        Me.btn94.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn94.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn94.Location = New System.Drawing.Point(16, 182)
        Me.btn94.Name = "btn94"
        Me.btn94.Size = New System.Drawing.Size(130, 38)
        Me.btn94.TabIndex = 19
        Me.btn94.Text = "Button4"
        Me.btn94.UseVisualStyleBackColor = True
        '
        'btn93
        '
        Me.btn93.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn93.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn93.Location = New System.Drawing.Point(16, 142)
        Me.btn93.Name = "btn93"
        Me.btn93.Size = New System.Drawing.Size(130, 38)
        Me.btn93.TabIndex = 18
        Me.btn93.Text = "Button3"
        Me.btn93.UseVisualStyleBackColor = True
        '
        'btn92
        '
        Me.btn92.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn92.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn92.Location = New System.Drawing.Point(16, 102)
        Me.btn92.Name = "btn92"
        Me.btn92.Size = New System.Drawing.Size(130, 38)
        Me.btn92.TabIndex = 17
        Me.btn92.Text = "Button2"
        Me.btn92.UseVisualStyleBackColor = True
        '
        'btn91
        '
        Me.btn91.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn91.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn91.Location = New System.Drawing.Point(16, 62)
        Me.btn91.Name = "btn91"
        Me.btn91.Size = New System.Drawing.Size(130, 38)
        Me.btn91.TabIndex = 16
        Me.btn91.Text = "店舗"
        Me.btn91.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel3.Location = New System.Drawing.Point(4, 54)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(154, 336)
        Me.Panel3.TabIndex = 22
        '
        'btn16
        '
        Me.btn16.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn16.ForeColor = System.Drawing.Color.Green
        Me.btn16.Location = New System.Drawing.Point(300, 398)
        Me.btn16.Name = "btn16"
        Me.btn16.Size = New System.Drawing.Size(130, 38)
        Me.btn16.TabIndex = 23
        Me.btn16.Text = "Button15"
        Me.btn16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn16.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Green
        Me.Label3.Location = New System.Drawing.Point(302, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(128, 22)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "Shift+"
        '
        'FrmH2507MTB_Next
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(434, 494)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btn16)
        Me.Controls.Add(Me.btn96)
        Me.Controls.Add(Me.btn95)
        Me.Controls.Add(Me.btn94)
        Me.Controls.Add(Me.btn93)
        Me.Controls.Add(Me.btn92)
        Me.Controls.Add(Me.btn91)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Btn15)
        Me.Controls.Add(Me.Btn14)
        Me.Controls.Add(Me.Btn13)
        Me.Controls.Add(Me.Btn12)
        Me.Controls.Add(Me.Btn11)
        Me.Controls.Add(Me.Btn10)
        Me.Controls.Add(Me.Btn09)
        Me.Controls.Add(Me.Btn08)
        Me.Controls.Add(Me.Btn07)
        Me.Controls.Add(Me.Btn06)
        Me.Controls.Add(Me.Btn05)
        Me.Controls.Add(Me.Btn04)
        Me.Controls.Add(Me.Btn03)
        Me.Controls.Add(Me.Btn02)
        Me.Controls.Add(Me.Btn01)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmH2507MTB_Next"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Btn01 As System.Windows.Forms.Button
    Friend WithEvents Btn02 As System.Windows.Forms.Button
    Friend WithEvents Btn03 As System.Windows.Forms.Button
    Friend WithEvents Btn04 As System.Windows.Forms.Button
    Friend WithEvents Btn05 As System.Windows.Forms.Button
    Friend WithEvents Btn06 As System.Windows.Forms.Button
    Friend WithEvents Btn07 As System.Windows.Forms.Button
    Friend WithEvents Btn08 As System.Windows.Forms.Button
    Friend WithEvents Btn09 As System.Windows.Forms.Button
    Friend WithEvents Btn10 As System.Windows.Forms.Button
    Friend WithEvents Btn11 As System.Windows.Forms.Button
    Friend WithEvents Btn12 As System.Windows.Forms.Button
    Friend WithEvents Btn13 As System.Windows.Forms.Button
    Friend WithEvents Btn14 As System.Windows.Forms.Button
    Friend WithEvents Btn15 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Btn00 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btn96 As System.Windows.Forms.Button
    Friend WithEvents btn95 As System.Windows.Forms.Button
    Friend WithEvents btn94 As System.Windows.Forms.Button
    Friend WithEvents btn93 As System.Windows.Forms.Button
    Friend WithEvents btn92 As System.Windows.Forms.Button
    Friend WithEvents btn91 As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btn16 As System.Windows.Forms.Button
    Friend WithEvents Label3 As Label
End Class
