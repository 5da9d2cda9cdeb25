<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmH2507MTB_Disp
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

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim CellStyle1 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Me.CntHP = New cntHaedPanel.cntHeadPanel()
        Me.CntFP = New cntFkeyPanel.cntFkeyPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblSonotaCD = New System.Windows.Forms.Label()
        Me.lblSonota = New System.Windows.Forms.Label()
        Me.lblSonotaNM = New System.Windows.Forms.Label()
        Me.lblBumonCD = New System.Windows.Forms.Label()
        Me.lblBumon = New System.Windows.Forms.Label()
        Me.lblBunriCD = New System.Windows.Forms.Label()
        Me.lblBunri = New System.Windows.Forms.Label()
        Me.lblDbnriCD = New System.Windows.Forms.Label()
        Me.lblDbnri = New System.Windows.Forms.Label()
        Me.lblBumonNM = New System.Windows.Forms.Label()
        Me.lblBunriNM = New System.Windows.Forms.Label()
        Me.lblDbnriNm = New System.Windows.Forms.Label()
        Me.lblTenpoNm = New System.Windows.Forms.Label()
        Me.lblTenpoCD = New System.Windows.Forms.Label()
        Me.lblTenpo = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MrsDisp = New GrapeCity.Win.MultiRow.GcMultiRow()
        Me.Template11 = New H2507MTB.Template1()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.lblRbn2 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.MrsDisp, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.CntFP.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lblSonotaCD)
        Me.Panel1.Controls.Add(Me.lblSonota)
        Me.Panel1.Controls.Add(Me.lblSonotaNM)
        Me.Panel1.Controls.Add(Me.lblBumonCD)
        Me.Panel1.Controls.Add(Me.lblBumon)
        Me.Panel1.Controls.Add(Me.lblBunriCD)
        Me.Panel1.Controls.Add(Me.lblBunri)
        Me.Panel1.Controls.Add(Me.lblDbnriCD)
        Me.Panel1.Controls.Add(Me.lblDbnri)
        Me.Panel1.Controls.Add(Me.lblBumonNM)
        Me.Panel1.Controls.Add(Me.lblBunriNM)
        Me.Panel1.Controls.Add(Me.lblDbnriNm)
        Me.Panel1.Controls.Add(Me.lblTenpoNm)
        Me.Panel1.Controls.Add(Me.lblTenpoCD)
        Me.Panel1.Controls.Add(Me.lblTenpo)
        Me.Panel1.Location = New System.Drawing.Point(0, 74)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1002, 40)
        Me.Panel1.TabIndex = 3
        '
        'lblSonotaCD
        '
        Me.lblSonotaCD.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSonotaCD.Location = New System.Drawing.Point(826, 2)
        Me.lblSonotaCD.Name = "lblSonotaCD"
        Me.lblSonotaCD.Size = New System.Drawing.Size(100, 16)
        Me.lblSonotaCD.TabIndex = 15
        Me.lblSonotaCD.Text = "店舗"
        Me.lblSonotaCD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSonota
        '
        Me.lblSonota.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSonota.Location = New System.Drawing.Point(766, 2)
        Me.lblSonota.Name = "lblSonota"
        Me.lblSonota.Size = New System.Drawing.Size(58, 16)
        Me.lblSonota.TabIndex = 14
        Me.lblSonota.Text = "店舗"
        Me.lblSonota.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSonotaNM
        '
        Me.lblSonotaNM.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSonotaNM.Location = New System.Drawing.Point(826, 20)
        Me.lblSonotaNM.Name = "lblSonotaNM"
        Me.lblSonotaNM.Size = New System.Drawing.Size(140, 16)
        Me.lblSonotaNM.TabIndex = 13
        Me.lblSonotaNM.Text = "店舗"
        Me.lblSonotaNM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBumonCD
        '
        Me.lblBumonCD.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBumonCD.Location = New System.Drawing.Point(634, 2)
        Me.lblBumonCD.Name = "lblBumonCD"
        Me.lblBumonCD.Size = New System.Drawing.Size(100, 16)
        Me.lblBumonCD.TabIndex = 12
        Me.lblBumonCD.Text = "店舗"
        Me.lblBumonCD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBumon
        '
        Me.lblBumon.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBumon.Location = New System.Drawing.Point(574, 2)
        Me.lblBumon.Name = "lblBumon"
        Me.lblBumon.Size = New System.Drawing.Size(58, 16)
        Me.lblBumon.TabIndex = 11
        Me.lblBumon.Text = "店舗"
        Me.lblBumon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBunriCD
        '
        Me.lblBunriCD.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBunriCD.Location = New System.Drawing.Point(442, 2)
        Me.lblBunriCD.Name = "lblBunriCD"
        Me.lblBunriCD.Size = New System.Drawing.Size(100, 16)
        Me.lblBunriCD.TabIndex = 10
        Me.lblBunriCD.Text = "店舗"
        Me.lblBunriCD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBunri
        '
        Me.lblBunri.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBunri.Location = New System.Drawing.Point(382, 2)
        Me.lblBunri.Name = "lblBunri"
        Me.lblBunri.Size = New System.Drawing.Size(58, 16)
        Me.lblBunri.TabIndex = 9
        Me.lblBunri.Text = "店舗"
        Me.lblBunri.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDbnriCD
        '
        Me.lblDbnriCD.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDbnriCD.Location = New System.Drawing.Point(250, 4)
        Me.lblDbnriCD.Name = "lblDbnriCD"
        Me.lblDbnriCD.Size = New System.Drawing.Size(100, 16)
        Me.lblDbnriCD.TabIndex = 8
        Me.lblDbnriCD.Text = "店舗"
        Me.lblDbnriCD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDbnri
        '
        Me.lblDbnri.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDbnri.Location = New System.Drawing.Point(190, 4)
        Me.lblDbnri.Name = "lblDbnri"
        Me.lblDbnri.Size = New System.Drawing.Size(58, 16)
        Me.lblDbnri.TabIndex = 7
        Me.lblDbnri.Text = "店舗"
        Me.lblDbnri.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBumonNM
        '
        Me.lblBumonNM.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBumonNM.Location = New System.Drawing.Point(634, 20)
        Me.lblBumonNM.Name = "lblBumonNM"
        Me.lblBumonNM.Size = New System.Drawing.Size(140, 16)
        Me.lblBumonNM.TabIndex = 6
        Me.lblBumonNM.Text = "店舗"
        Me.lblBumonNM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBunriNM
        '
        Me.lblBunriNM.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBunriNM.Location = New System.Drawing.Point(442, 20)
        Me.lblBunriNM.Name = "lblBunriNM"
        Me.lblBunriNM.Size = New System.Drawing.Size(140, 16)
        Me.lblBunriNM.TabIndex = 5
        Me.lblBunriNM.Text = "店舗"
        Me.lblBunriNM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDbnriNm
        '
        Me.lblDbnriNm.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDbnriNm.Location = New System.Drawing.Point(250, 22)
        Me.lblDbnriNm.Name = "lblDbnriNm"
        Me.lblDbnriNm.Size = New System.Drawing.Size(140, 16)
        Me.lblDbnriNm.TabIndex = 4
        Me.lblDbnriNm.Text = "店舗"
        Me.lblDbnriNm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTenpoNm
        '
        Me.lblTenpoNm.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTenpoNm.Location = New System.Drawing.Point(54, 22)
        Me.lblTenpoNm.Name = "lblTenpoNm"
        Me.lblTenpoNm.Size = New System.Drawing.Size(140, 16)
        Me.lblTenpoNm.TabIndex = 3
        Me.lblTenpoNm.Text = "店舗"
        Me.lblTenpoNm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTenpoCD
        '
        Me.lblTenpoCD.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTenpoCD.Location = New System.Drawing.Point(54, 4)
        Me.lblTenpoCD.Name = "lblTenpoCD"
        Me.lblTenpoCD.Size = New System.Drawing.Size(100, 16)
        Me.lblTenpoCD.TabIndex = 2
        Me.lblTenpoCD.Text = "1234567890123"
        Me.lblTenpoCD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTenpo
        '
        Me.lblTenpo.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTenpo.Location = New System.Drawing.Point(-6, 4)
        Me.lblTenpo.Name = "lblTenpo"
        Me.lblTenpo.Size = New System.Drawing.Size(58, 16)
        Me.lblTenpo.TabIndex = 1
        Me.lblTenpo.Text = "店舗"
        Me.lblTenpo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 36)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "分析条件"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MrsDisp
        '
        Me.MrsDisp.AllowClipboard = False
        Me.MrsDisp.AllowUserToAddRows = False
        Me.MrsDisp.AllowUserToDeleteRows = False
        Me.MrsDisp.AllowUserToResize = False
        Me.MrsDisp.ClipboardCopyMode = GrapeCity.Win.MultiRow.ClipboardCopyMode.Disable
        Me.MrsDisp.Location = New System.Drawing.Point(-2, 112)
        Me.MrsDisp.MouseWheelScroll = GrapeCity.Win.MultiRow.MouseWheelScroll.ByRow
        Me.MrsDisp.MultiSelect = False
        Me.MrsDisp.Name = "MrsDisp"
        CellStyle1.SelectionBackColor = System.Drawing.Color.DeepSkyBlue
        CellStyle1.SelectionForeColor = System.Drawing.Color.Red
        Me.MrsDisp.RowsDefaultCellStyle = CellStyle1
        Me.MrsDisp.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.MrsDisp.Size = New System.Drawing.Size(1002, 480)
        Me.MrsDisp.TabIndex = 2
        Me.MrsDisp.Tag = ""
        Me.MrsDisp.Template = Me.Template11
        Me.MrsDisp.Text = "GcMultiRow1"
        '
        'lblDate
        '
        Me.lblDate.BackColor = System.Drawing.Color.LightGreen
        Me.lblDate.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDate.Location = New System.Drawing.Point(76, 56)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(176, 16)
        Me.lblDate.TabIndex = 5
        Me.lblDate.Text = "2012/06/02-2012/06/30"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRbn2
        '
        Me.lblRbn2.BackColor = System.Drawing.Color.LightGreen
        Me.lblRbn2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRbn2.Location = New System.Drawing.Point(76, 38)
        Me.lblRbn2.Name = "lblRbn2"
        Me.lblRbn2.Size = New System.Drawing.Size(176, 18)
        Me.lblRbn2.TabIndex = 6
        Me.lblRbn2.Text = "分析条件"
        Me.lblRbn2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmH2507MTB_Disp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1003, 688)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblRbn2)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MrsDisp)
        Me.Controls.Add(Me.CntFP)
        Me.Controls.Add(Me.CntHP)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmH2507MTB_Disp"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmMT2507_Disp"
        Me.Panel1.ResumeLayout(False)
        CType(Me.MrsDisp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CntHP As cntHaedPanel.cntHeadPanel
    Public WithEvents CntFP As cntFkeyPanel.cntFkeyPanel
    Friend WithEvents MrsDisp As GrapeCity.Win.MultiRow.GcMultiRow
    Private Template11 As Template1
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblBumonCD As System.Windows.Forms.Label
    Friend WithEvents lblBumon As System.Windows.Forms.Label
    Friend WithEvents lblBunriCD As System.Windows.Forms.Label
    Friend WithEvents lblBunri As System.Windows.Forms.Label
    Friend WithEvents lblDbnriCD As System.Windows.Forms.Label
    Friend WithEvents lblDbnri As System.Windows.Forms.Label
    Friend WithEvents lblBumonNM As System.Windows.Forms.Label
    Friend WithEvents lblBunriNM As System.Windows.Forms.Label
    Friend WithEvents lblDbnriNm As System.Windows.Forms.Label
    Friend WithEvents lblTenpoNm As System.Windows.Forms.Label
    Friend WithEvents lblTenpoCD As System.Windows.Forms.Label
    Friend WithEvents lblTenpo As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblSonotaCD As System.Windows.Forms.Label
    Friend WithEvents lblSonota As System.Windows.Forms.Label
    Friend WithEvents lblSonotaNM As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblRbn2 As System.Windows.Forms.Label
End Class
