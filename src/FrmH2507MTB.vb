Option Strict Off
Option Explicit On

''' <summary>
''' The main window: the date range and the start of the analysis. F5 runs the drill-down through
''' FrmH2507MTB_Disp, level after level, and F1 ends the program.
''' </summary>
Public Class FrmH2507MTB

    Private Sub FrmH2507MTB_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        txt日付From.Text = Format(Today, "yyyy/MM/dd")
        txt日付To.Text = Format(Today, "yyyy/MM/dd")

    End Sub

    Private Sub FrmH2507MTB_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        CntHP.mcntHP_Init()
        CntHP.mcntHP_NAME(0) = "売上在庫詳細分析"
        CntHP.mcntHP_NAME(1) = gstrPGMID
        CntHP.mcntHP_Disp()

        CntFP.mcntFP_Init()
        CntFP.mcntFPintF_FUNC(0) = True
        '終了
        CntFP.mcntFPintF_FUNC(1) = True
        CntFP.mcntFPstrL_NAME(1) = "F1"
        CntFP.mcntFPstrB_NAME(1) = "終了"
        CntFP.mcntFPcolBColor(1) = Color.LightCoral
        CntFP.mcntFPcolFColor(1) = Color.Black
        '分析
        CntFP.mcntFPintF_FUNC(5) = True
        CntFP.mcntFPstrL_NAME(5) = "F5"
        CntFP.mcntFPstrB_NAME(5) = "分析"
        CntFP.mcntFPcolBColor(5) = Color.FromArgb(190, 255, 190)
        CntFP.mcntFPcolFColor(5) = Color.Black
        CntFP.cntsubFP_Disp(1)

    End Sub

    '-------------------------------------------------------------------------------
    '   ファンクション設定処理
    '-------------------------------------------------------------------------------
    Private Sub FrmH2507MTB_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        If (e.KeyCode >= Keys.F1 And e.KeyCode <= Keys.F12) Then
            CntFP.cntFkey_Down_Chk(e.KeyCode - Keys.F1 + 1)
        End If

    End Sub

    Private Sub CntFP_cntFkey_Down(e As Integer) Handles CntFP.cntFkey_Down

        Select Case e
            Case 1
                Me.Close()
            Case 5
                subBunseki()
        End Select

    End Sub

    '-------------------------------------------------------------------------------
    '   分析処理: one FrmH2507MTB_Disp a level, until it comes back with 99
    '-------------------------------------------------------------------------------
    Private Sub subBunseki()
        Dim i As Integer
        Dim intOutMode As Integer

        ' The analysis starts at level 1 in the first visible mode.
        gintBunseki_Line = 1
        For i = 16 To 1 Step -1
            If gModeData(i).blnVisible Then gintINMode = gModeData(i).intMode
        Next

        Do
            BUNSEKI(gintBunseki_Line).intMode = gintINMode
            gdtbDisp = fncDisp_Data()

            Using frmDisp As New FrmH2507MTB_Disp
                subJyoken_Set(frmDisp)
                frmDisp.ShowDialog()
                intOutMode = frmDisp.mintOutMode
            End Using

            Select Case intOutMode
                Case 99
                    Exit Do
                Case 98
                    gintBunseki_Line = gintBunseki_Line - 1
                    gintINMode = BUNSEKI(gintBunseki_Line).intMode
                Case Else
                    gintBunseki_Line = gintBunseki_Line + 1
                    gintINMode = intOutMode
            End Select
        Loop

    End Sub

    '-------------------------------------------------------------------------------
    '   表示データ: the rows of gintINMode under the keys picked at the levels before
    '-------------------------------------------------------------------------------
    Private Function fncDisp_Data() As DataTable
        Dim strPath As String = ""
        Dim dtb As DataTable = gdtbData.Clone
        Dim i As Integer

        ' The path is "intMode:strKey" a level, joined with "/"; the total row's key is ALL.
        For i = 1 To gintBunseki_Line - 1
            strPath = strPath & If(i > 1, "/", "") & BUNSEKI(i).intMode & ":" & BUNSEKI(i).strKey
        Next

        For Each drw As DataRow In gdtbData.Rows
            If drw.Item("MODE") = gintINMode And drw.Item("PATH") = strPath Then
                dtb.ImportRow(drw)
            End If
        Next

        Return dtb
    End Function

    '-------------------------------------------------------------------------------
    '   分析条件: slot k shows the pick of level k; the slots from this level on are blank
    '-------------------------------------------------------------------------------
    Private Sub subJyoken_Set(ByVal frmDisp As FrmH2507MTB_Disp)
        Dim lbl(,) As Label
        Dim i As Integer

        With frmDisp
            lbl = {{.lblTenpo, .lblTenpoCD, .lblTenpoNm}, {.lblDbnri, .lblDbnriCD, .lblDbnriNm},
                   {.lblBunri, .lblBunriCD, .lblBunriNM}, {.lblBumon, .lblBumonCD, .lblBumonNM},
                   {.lblSonota, .lblSonotaCD, .lblSonotaNM}}
        End With

        For i = 1 To 5
            If i < gintBunseki_Line Then
                lbl(i - 1, 0).Text = gstrModeName(BUNSEKI(i).intMode)
                lbl(i - 1, 1).Text = BUNSEKI(i).strKey
                ' The total row's pick has no name.
                lbl(i - 1, 2).Text = If(BUNSEKI(i).intALL = 0, "", BUNSEKI(i).strKeyNM)
            Else
                lbl(i - 1, 0).Text = ""
                lbl(i - 1, 1).Text = ""
                lbl(i - 1, 2).Text = ""
            End If
        Next

    End Sub

End Class
