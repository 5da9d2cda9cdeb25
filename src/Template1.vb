Option Strict Off
Option Explicit On

'-------------------------------------------------------------------------------
'   Template1: the layout of MrsDisp. Header cell i heads row cell i; the header
'   cells carry the names that the sort of FrmH2507MTB_Disp reads, and the row
'   cells are bound to KEY, NAME and the 27 figures in the order of the CSV.
'-------------------------------------------------------------------------------
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Template1
    Inherits GrapeCity.Win.MultiRow.Template

    ''' <summary>
    ''' RptH2507MTB builds one of these templates to copy each column's width, data field and format
    ''' onto the page.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblHKEY = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.txtKEY = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.lblHNM = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.txtNAME = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.lblKOSU = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.txtKOSU = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.lblKOSU_KYA = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.txtKOSU_KYA = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.lblKOSU_HI = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.txtKOSU_HI = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.lblKOSU_ZHI = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.txtKOSU_ZHI = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.lblKYAKU = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.txtKYAKU = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.lblKYAKU_HI = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.txtKYAKU_HI = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.lblKYAKU_ZHI = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.txtKYAKU_ZHI = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.lblURKEI = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.txtURKEI = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.lblURKEI_KYA = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.txtURKEI_KYA = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.lblURKEI_KOU = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.txtURKEI_KOU = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.lblURKEI_HI = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.txtURKEI_HI = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.lblURKEI_NEBI = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.txtURKEI_NEBI = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.lblURKEI_ZHI = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.txtURKEI_ZHI = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.lblSORI = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.txtSORI = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.lblSORI_RITU = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.txtSORI_RITU = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.lblSORI_HI = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.txtSORI_HI = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.lblSORI_ZHI = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.txtSORI_ZHI = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.lblYOS_UHI = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.txtYOS_UHI = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.lblYOS_SHI = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.txtYOS_SHI = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.lblZKOSU = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.txtZKOSU = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.lblZDKEI = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.txtZDKEI = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.lblZUKEI = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.txtZUKEI = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.lblZDKEI_HI = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.txtZAIKO_HI = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.lblKAITEN = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.txtKAITEN = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.lblSYOUKA = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.txtSYOUKA = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.lblSONEKI = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.txtSONEKI = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.lblYOS_ZHI = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.txtYOS_ZHI = New GrapeCity.Win.MultiRow.TextBoxCell()
        '
        'lblHKEY
        '
        Me.lblHKEY.Name = "lblHKEY"
        Me.lblHKEY.Value = "コード"
        Me.lblHKEY.Width = 130
        '
        'txtKEY
        '
        Me.txtKEY.DataField = "KEY"
        Me.txtKEY.Name = "txtKEY"
        '
        'lblHNM
        '
        Me.lblHNM.Name = "lblHNM"
        Me.lblHNM.Value = "名称"
        Me.lblHNM.Width = 150
        '
        'txtNAME
        '
        Me.txtNAME.DataField = "NAME"
        Me.txtNAME.Name = "txtNAME"
        '
        'lblKOSU
        '
        Me.lblKOSU.Name = "lblKOSU"
        Me.lblKOSU.Value = "個数"
        Me.lblKOSU.Width = 76
        '
        'txtKOSU
        '
        Me.txtKOSU.DataField = "KOSU"
        Me.txtKOSU.Name = "txtKOSU"
        Me.txtKOSU.Style.Format = "0"
        Me.txtKOSU.Style.TextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'lblKOSU_KYA
        '
        Me.lblKOSU_KYA.Name = "lblKOSU_KYA"
        Me.lblKOSU_KYA.Value = "客単個数"
        Me.lblKOSU_KYA.Width = 76
        '
        'txtKOSU_KYA
        '
        Me.txtKOSU_KYA.DataField = "KOSU_KYA"
        Me.txtKOSU_KYA.Name = "txtKOSU_KYA"
        Me.txtKOSU_KYA.Style.Format = "0.0"
        Me.txtKOSU_KYA.Style.TextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'lblKOSU_HI
        '
        Me.lblKOSU_HI.Name = "lblKOSU_HI"
        Me.lblKOSU_HI.Value = "個数構成比"
        Me.lblKOSU_HI.Width = 76
        '
        'txtKOSU_HI
        '
        Me.txtKOSU_HI.DataField = "KOSU_HI"
        Me.txtKOSU_HI.Name = "txtKOSU_HI"
        Me.txtKOSU_HI.Style.Format = "0.00"
        Me.txtKOSU_HI.Style.TextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'lblKOSU_ZHI
        '
        Me.lblKOSU_ZHI.Name = "lblKOSU_ZHI"
        Me.lblKOSU_ZHI.Value = "個数前年比"
        Me.lblKOSU_ZHI.Width = 76
        '
        'txtKOSU_ZHI
        '
        Me.txtKOSU_ZHI.DataField = "KOSU_ZHI"
        Me.txtKOSU_ZHI.Name = "txtKOSU_ZHI"
        Me.txtKOSU_ZHI.Style.Format = "0.00"
        Me.txtKOSU_ZHI.Style.TextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'lblKYAKU
        '
        Me.lblKYAKU.Name = "lblKYAKU"
        Me.lblKYAKU.Value = "客数"
        Me.lblKYAKU.Width = 76
        '
        'txtKYAKU
        '
        Me.txtKYAKU.DataField = "KYAKU"
        Me.txtKYAKU.Name = "txtKYAKU"
        Me.txtKYAKU.Style.Format = "0"
        Me.txtKYAKU.Style.TextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'lblKYAKU_HI
        '
        Me.lblKYAKU_HI.Name = "lblKYAKU_HI"
        Me.lblKYAKU_HI.Value = "客数構成比"
        Me.lblKYAKU_HI.Width = 76
        '
        'txtKYAKU_HI
        '
        Me.txtKYAKU_HI.DataField = "KYAKU_HI"
        Me.txtKYAKU_HI.Name = "txtKYAKU_HI"
        Me.txtKYAKU_HI.Style.Format = "0.00"
        Me.txtKYAKU_HI.Style.TextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'lblKYAKU_ZHI
        '
        Me.lblKYAKU_ZHI.Name = "lblKYAKU_ZHI"
        Me.lblKYAKU_ZHI.Value = "客数前年比"
        Me.lblKYAKU_ZHI.Width = 76
        '
        'txtKYAKU_ZHI
        '
        Me.txtKYAKU_ZHI.DataField = "KYAKU_ZHI"
        Me.txtKYAKU_ZHI.Name = "txtKYAKU_ZHI"
        Me.txtKYAKU_ZHI.Style.Format = "0.00"
        Me.txtKYAKU_ZHI.Style.TextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'lblURKEI
        '
        Me.lblURKEI.Name = "lblURKEI"
        Me.lblURKEI.Value = "売上金額"
        Me.lblURKEI.Width = 76
        '
        'txtURKEI
        '
        Me.txtURKEI.DataField = "URKEI"
        Me.txtURKEI.Name = "txtURKEI"
        Me.txtURKEI.Style.Format = "0"
        Me.txtURKEI.Style.TextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'lblURKEI_KYA
        '
        Me.lblURKEI_KYA.Name = "lblURKEI_KYA"
        Me.lblURKEI_KYA.Value = "客単価"
        Me.lblURKEI_KYA.Width = 76
        '
        'txtURKEI_KYA
        '
        Me.txtURKEI_KYA.DataField = "URKEI_KYA"
        Me.txtURKEI_KYA.Name = "txtURKEI_KYA"
        Me.txtURKEI_KYA.Style.Format = "0"
        Me.txtURKEI_KYA.Style.TextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'lblURKEI_KOU
        '
        Me.lblURKEI_KOU.Name = "lblURKEI_KOU"
        Me.lblURKEI_KOU.Value = "一品単価"
        Me.lblURKEI_KOU.Width = 76
        '
        'txtURKEI_KOU
        '
        Me.txtURKEI_KOU.DataField = "URKEI_KOU"
        Me.txtURKEI_KOU.Name = "txtURKEI_KOU"
        Me.txtURKEI_KOU.Style.Format = "0"
        Me.txtURKEI_KOU.Style.TextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'lblURKEI_HI
        '
        Me.lblURKEI_HI.Name = "lblURKEI_HI"
        Me.lblURKEI_HI.Value = "売上構成比"
        Me.lblURKEI_HI.Width = 76
        '
        'txtURKEI_HI
        '
        Me.txtURKEI_HI.DataField = "URKEI_HI"
        Me.txtURKEI_HI.Name = "txtURKEI_HI"
        Me.txtURKEI_HI.Style.Format = "0.00"
        Me.txtURKEI_HI.Style.TextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'lblURKEI_NEBI
        '
        Me.lblURKEI_NEBI.Name = "lblURKEI_NEBI"
        Me.lblURKEI_NEBI.Value = "値引額"
        Me.lblURKEI_NEBI.Width = 76
        '
        'txtURKEI_NEBI
        '
        Me.txtURKEI_NEBI.DataField = "URKEI_NEBI"
        Me.txtURKEI_NEBI.Name = "txtURKEI_NEBI"
        Me.txtURKEI_NEBI.Style.Format = "0"
        Me.txtURKEI_NEBI.Style.TextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'lblURKEI_ZHI
        '
        Me.lblURKEI_ZHI.Name = "lblURKEI_ZHI"
        Me.lblURKEI_ZHI.Value = "売上前年比"
        Me.lblURKEI_ZHI.Width = 76
        '
        'txtURKEI_ZHI
        '
        Me.txtURKEI_ZHI.DataField = "URKEI_ZHI"
        Me.txtURKEI_ZHI.Name = "txtURKEI_ZHI"
        Me.txtURKEI_ZHI.Style.Format = "0.00"
        Me.txtURKEI_ZHI.Style.TextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'lblSORI
        '
        Me.lblSORI.Name = "lblSORI"
        Me.lblSORI.Value = "粗利額"
        Me.lblSORI.Width = 76
        '
        'txtSORI
        '
        Me.txtSORI.DataField = "SORI"
        Me.txtSORI.Name = "txtSORI"
        Me.txtSORI.Style.Format = "0"
        Me.txtSORI.Style.TextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'lblSORI_RITU
        '
        Me.lblSORI_RITU.Name = "lblSORI_RITU"
        Me.lblSORI_RITU.Value = "粗利率"
        Me.lblSORI_RITU.Width = 76
        '
        'txtSORI_RITU
        '
        Me.txtSORI_RITU.DataField = "SORI_RITU"
        Me.txtSORI_RITU.Name = "txtSORI_RITU"
        Me.txtSORI_RITU.Style.Format = "0.00%"
        Me.txtSORI_RITU.Style.TextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'lblSORI_HI
        '
        Me.lblSORI_HI.Name = "lblSORI_HI"
        Me.lblSORI_HI.Value = "粗利構成比"
        Me.lblSORI_HI.Width = 76
        '
        'txtSORI_HI
        '
        Me.txtSORI_HI.DataField = "SORI_HI"
        Me.txtSORI_HI.Name = "txtSORI_HI"
        Me.txtSORI_HI.Style.Format = "0.00"
        Me.txtSORI_HI.Style.TextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'lblSORI_ZHI
        '
        Me.lblSORI_ZHI.Name = "lblSORI_ZHI"
        Me.lblSORI_ZHI.Value = "粗利前年比"
        Me.lblSORI_ZHI.Width = 76
        '
        'txtSORI_ZHI
        '
        Me.txtSORI_ZHI.DataField = "SORI_ZHI"
        Me.txtSORI_ZHI.Name = "txtSORI_ZHI"
        Me.txtSORI_ZHI.Style.Format = "0.00"
        Me.txtSORI_ZHI.Style.TextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'lblYOS_UHI
        '
        Me.lblYOS_UHI.Name = "lblYOS_UHI"
        Me.lblYOS_UHI.Value = "売上予算比"
        Me.lblYOS_UHI.Width = 76
        '
        'txtYOS_UHI
        '
        Me.txtYOS_UHI.DataField = "YOS_UHI"
        Me.txtYOS_UHI.Name = "txtYOS_UHI"
        Me.txtYOS_UHI.Style.Format = "0.00"
        Me.txtYOS_UHI.Style.TextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'lblYOS_SHI
        '
        Me.lblYOS_SHI.Name = "lblYOS_SHI"
        Me.lblYOS_SHI.Value = "粗利予算比"
        Me.lblYOS_SHI.Width = 76
        '
        'txtYOS_SHI
        '
        Me.txtYOS_SHI.DataField = "YOS_SHI"
        Me.txtYOS_SHI.Name = "txtYOS_SHI"
        Me.txtYOS_SHI.Style.Format = "0.00"
        Me.txtYOS_SHI.Style.TextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'lblZKOSU
        '
        Me.lblZKOSU.Name = "lblZKOSU"
        Me.lblZKOSU.Value = "在庫数"
        Me.lblZKOSU.Width = 76
        '
        'txtZKOSU
        '
        Me.txtZKOSU.DataField = "ZKOSU"
        Me.txtZKOSU.Name = "txtZKOSU"
        Me.txtZKOSU.Style.Format = "0"
        Me.txtZKOSU.Style.TextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'lblZDKEI
        '
        Me.lblZDKEI.Name = "lblZDKEI"
        Me.lblZDKEI.Value = "在庫原価"
        Me.lblZDKEI.Width = 76
        '
        'txtZDKEI
        '
        Me.txtZDKEI.DataField = "ZDKEI"
        Me.txtZDKEI.Name = "txtZDKEI"
        Me.txtZDKEI.Style.Format = "0"
        Me.txtZDKEI.Style.TextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'lblZUKEI
        '
        Me.lblZUKEI.Name = "lblZUKEI"
        Me.lblZUKEI.Value = "在庫売価"
        Me.lblZUKEI.Width = 76
        '
        'txtZUKEI
        '
        Me.txtZUKEI.DataField = "ZUKEI"
        Me.txtZUKEI.Name = "txtZUKEI"
        Me.txtZUKEI.Style.Format = "0"
        Me.txtZUKEI.Style.TextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'lblZDKEI_HI
        '
        Me.lblZDKEI_HI.Name = "lblZDKEI_HI"
        Me.lblZDKEI_HI.Value = "在庫構成比"
        Me.lblZDKEI_HI.Width = 76
        '
        'txtZAIKO_HI
        '
        Me.txtZAIKO_HI.DataField = "ZAIKO_HI"
        Me.txtZAIKO_HI.Name = "txtZAIKO_HI"
        Me.txtZAIKO_HI.Style.Format = "0.00"
        Me.txtZAIKO_HI.Style.TextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'lblKAITEN
        '
        Me.lblKAITEN.Name = "lblKAITEN"
        Me.lblKAITEN.Value = "回転率"
        Me.lblKAITEN.Width = 76
        '
        'txtKAITEN
        '
        Me.txtKAITEN.DataField = "KAITEN"
        Me.txtKAITEN.Name = "txtKAITEN"
        Me.txtKAITEN.Style.Format = "0.00"
        Me.txtKAITEN.Style.TextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'lblSYOUKA
        '
        Me.lblSYOUKA.Name = "lblSYOUKA"
        Me.lblSYOUKA.Value = "消化率"
        Me.lblSYOUKA.Width = 76
        '
        'txtSYOUKA
        '
        Me.txtSYOUKA.DataField = "SYOUKA"
        Me.txtSYOUKA.Name = "txtSYOUKA"
        Me.txtSYOUKA.Style.Format = "0.00"
        Me.txtSYOUKA.Style.TextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'lblSONEKI
        '
        Me.lblSONEKI.Name = "lblSONEKI"
        Me.lblSONEKI.Value = "損益率"
        Me.lblSONEKI.Width = 76
        '
        'txtSONEKI
        '
        Me.txtSONEKI.DataField = "SONEKI"
        Me.txtSONEKI.Name = "txtSONEKI"
        Me.txtSONEKI.Style.Format = "0.00"
        Me.txtSONEKI.Style.TextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'lblYOS_ZHI
        '
        Me.lblYOS_ZHI.Name = "lblYOS_ZHI"
        Me.lblYOS_ZHI.Value = "在庫予算比"
        Me.lblYOS_ZHI.Width = 76
        '
        'txtYOS_ZHI
        '
        Me.txtYOS_ZHI.DataField = "YOS_ZHI"
        Me.txtYOS_ZHI.Name = "txtYOS_ZHI"
        Me.txtYOS_ZHI.Style.Format = "0.00"
        Me.txtYOS_ZHI.Style.TextAlign = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'Template1
        '
        Me.ColumnHeaders.AddRange(New GrapeCity.Win.MultiRow.ColumnHeaderCell() {Me.lblHKEY, Me.lblHNM, Me.lblKOSU, Me.lblKOSU_KYA, Me.lblKOSU_HI, Me.lblKOSU_ZHI,
            Me.lblKYAKU, Me.lblKYAKU_HI, Me.lblKYAKU_ZHI, Me.lblURKEI, Me.lblURKEI_KYA, Me.lblURKEI_KOU,
            Me.lblURKEI_HI, Me.lblURKEI_NEBI, Me.lblURKEI_ZHI, Me.lblSORI, Me.lblSORI_RITU, Me.lblSORI_HI,
            Me.lblSORI_ZHI, Me.lblYOS_UHI, Me.lblYOS_SHI, Me.lblZKOSU, Me.lblZDKEI, Me.lblZUKEI,
            Me.lblZDKEI_HI, Me.lblKAITEN, Me.lblSYOUKA, Me.lblSONEKI, Me.lblYOS_ZHI})
        Me.Cells.AddRange(New GrapeCity.Win.MultiRow.TextBoxCell() {Me.txtKEY, Me.txtNAME, Me.txtKOSU, Me.txtKOSU_KYA, Me.txtKOSU_HI, Me.txtKOSU_ZHI,
            Me.txtKYAKU, Me.txtKYAKU_HI, Me.txtKYAKU_ZHI, Me.txtURKEI, Me.txtURKEI_KYA, Me.txtURKEI_KOU,
            Me.txtURKEI_HI, Me.txtURKEI_NEBI, Me.txtURKEI_ZHI, Me.txtSORI, Me.txtSORI_RITU, Me.txtSORI_HI,
            Me.txtSORI_ZHI, Me.txtYOS_UHI, Me.txtYOS_SHI, Me.txtZKOSU, Me.txtZDKEI, Me.txtZUKEI,
            Me.txtZAIKO_HI, Me.txtKAITEN, Me.txtSYOUKA, Me.txtSONEKI, Me.txtYOS_ZHI})

    End Sub
    ''' <summary>
    ''' Header widths are 130, 150 and 27 × 76, for a total of 2332. The report scales each width by
    ''' the usable page width divided by that total.
    ''' </summary>
    Friend WithEvents lblHKEY As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents lblHNM As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents lblKOSU As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents lblKOSU_KYA As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents lblKOSU_HI As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents lblKOSU_ZHI As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents lblKYAKU As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents lblKYAKU_HI As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents lblKYAKU_ZHI As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents lblURKEI As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents lblURKEI_KYA As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents lblURKEI_KOU As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents lblURKEI_HI As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents lblURKEI_NEBI As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents lblURKEI_ZHI As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents lblSORI As GrapeCity.Win.MultiRow.ColumnHeaderCell
    ''' <summary>
    ''' The format "0.00%" multiplies by 100, so a value of 0.253 shows as 25.30% in both the grid
    ''' and the report.
    ''' </summary>
    Friend WithEvents lblSORI_RITU As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents lblSORI_HI As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents lblSORI_ZHI As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents lblYOS_UHI As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents lblYOS_SHI As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents lblZKOSU As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents lblZDKEI As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents lblZUKEI As GrapeCity.Win.MultiRow.ColumnHeaderCell
    ''' <summary>
    ''' A header is paired with its cell only by position in AddRange, so this header sits over
    ''' txtZAIKO_HI even though the names differ.
    ''' </summary>
    Friend WithEvents lblZDKEI_HI As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents lblKAITEN As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents lblSYOUKA As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents lblSONEKI As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents lblYOS_ZHI As GrapeCity.Win.MultiRow.ColumnHeaderCell
    ''' <summary>
    ''' KEY and NAME carry no format, so the report leaves them left-aligned and right-aligns every
    ''' cell that has a format.
    ''' </summary>
    Friend WithEvents txtKEY As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents txtNAME As GrapeCity.Win.MultiRow.TextBoxCell
    ''' <summary>
    ''' The format "0" rounds the decimal column to a whole number, so 12.6 shows as 13.
    ''' </summary>
    Friend WithEvents txtKOSU As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents txtKOSU_KYA As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents txtKOSU_HI As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents txtKOSU_ZHI As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents txtKYAKU As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents txtKYAKU_HI As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents txtKYAKU_ZHI As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents txtURKEI As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents txtURKEI_KYA As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents txtURKEI_KOU As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents txtURKEI_HI As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents txtURKEI_NEBI As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents txtURKEI_ZHI As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents txtSORI As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents txtSORI_RITU As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents txtSORI_HI As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents txtSORI_ZHI As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents txtYOS_UHI As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents txtYOS_SHI As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents txtZKOSU As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents txtZDKEI As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents txtZUKEI As GrapeCity.Win.MultiRow.TextBoxCell
    ''' <summary>
    ''' The bound name ZAIKO_HI must match a column in the CSV's title line.
    ''' </summary>
    Friend WithEvents txtZAIKO_HI As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents txtKAITEN As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents txtSYOUKA As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents txtSONEKI As GrapeCity.Win.MultiRow.TextBoxCell
    ''' <summary>
    ''' There are 29 cells, one for each header and each entry of the report's strHead. The report
    ''' indexes ColumnHeaders by the cell index, so a new cell needs a header and a heading at the
    ''' same position.
    ''' </summary>
    Friend WithEvents txtYOS_ZHI As GrapeCity.Win.MultiRow.TextBoxCell
End Class
