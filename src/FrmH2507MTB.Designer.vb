<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmH2507MTB
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CntHP = New cntHaedPanel.cntHeadPanel()
        Me.CntFP = New cntFkeyPanel.cntFkeyPanel()
        Me.lbl日付 = New System.Windows.Forms.Label()
        Me.txt日付From = New System.Windows.Forms.TextBox()
        Me.lbl日付To = New System.Windows.Forms.Label()
        Me.txt日付To = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'CntHP
        '
        Me.CntHP.Location = New System.Drawing.Point(-2, 0)
        Me.CntHP.Name = "CntHP"
        Me.CntHP.Size = New System.Drawing.Size(1004, 76)
        Me.CntHP.TabIndex = 0
        '
        'CntFP
        '
        Me.CntFP.Location = New System.Drawing.Point(-2, 590)
        Me.CntFP.Name = "CntFP"
        Me.CntFP.Size = New System.Drawing.Size(1002, 100)
        Me.CntFP.TabIndex = 4
        '
        'lbl日付
        '
        Me.lbl日付.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl日付.Location = New System.Drawing.Point(300, 280)
        Me.lbl日付.Name = "lbl日付"
        Me.lbl日付.Size = New System.Drawing.Size(80, 24)
        Me.lbl日付.Text = "日付"
        Me.lbl日付.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt日付From
        '
        Me.txt日付From.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt日付From.Location = New System.Drawing.Point(390, 280)
        Me.txt日付From.Name = "txt日付From"
        Me.txt日付From.Size = New System.Drawing.Size(120, 24)
        Me.txt日付From.TabIndex = 1
        '
        'lbl日付To
        '
        Me.lbl日付To.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl日付To.Location = New System.Drawing.Point(512, 280)
        Me.lbl日付To.Name = "lbl日付To"
        Me.lbl日付To.Size = New System.Drawing.Size(30, 24)
        Me.lbl日付To.Text = "～"
        Me.lbl日付To.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt日付To
        '
        Me.txt日付To.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt日付To.Location = New System.Drawing.Point(544, 280)
        Me.txt日付To.Name = "txt日付To"
        Me.txt日付To.Size = New System.Drawing.Size(120, 24)
        Me.txt日付To.TabIndex = 2
        '
        'FrmH2507MTB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1003, 688)
        Me.Controls.Add(Me.txt日付To)
        Me.Controls.Add(Me.lbl日付To)
        Me.Controls.Add(Me.txt日付From)
        Me.Controls.Add(Me.lbl日付)
        Me.Controls.Add(Me.CntFP)
        Me.Controls.Add(Me.CntHP)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FrmH2507MTB"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "売上在庫詳細分析"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CntHP As cntHaedPanel.cntHeadPanel
    Public WithEvents CntFP As cntFkeyPanel.cntFkeyPanel
    Friend WithEvents lbl日付 As System.Windows.Forms.Label
    Public WithEvents txt日付From As System.Windows.Forms.TextBox
    Friend WithEvents lbl日付To As System.Windows.Forms.Label
    Public WithEvents txt日付To As System.Windows.Forms.TextBox
End Class
