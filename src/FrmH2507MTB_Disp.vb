' Shows one level of a drill-down sales and stock analysis, held in the shared table gdtbDisp, in
' a MultiRow grid, and sends it to preview, printer, PDF or CSV. The Shown handler fills the
' header panel CntHP and the function-key panel CntFP, binds the grid and hides the key cell of
' the total row. Key presses are passed to CntFP.cntFkey_Down_Chk, and the chosen function comes
' back through CntFP's cntFkey_Down event. Choosing a next analysis (F12 or a double-click) writes
' the picked row into BUNSEKI(gintBunseki_Line) and closes the form, and mintOutMode records which
' way it was left. Header clicks re-sort by rebuilding gdtbDisp in the new order, so table row
' indexes keep matching grid row indexes.
Option Strict Off
Option Explicit On

Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.Win.MultiRow
Imports clsCommDB

Public Class FrmH2507MTB_Disp

    ''' <summary>
    ''' How the form was left, for code that reads it after Close: 99 after F1, 98 after F3, and
    ''' otherwise the gfrmNext.gintOutSyori value (below 99) once a next analysis is picked.
    ''' </summary>
    Public mintOutMode As Integer

    ''' <summary>
    ''' Function-key numbers used as Select Case labels in CntFP_cntFkey_Down, and C_F表示 and C_F印刷
    ''' also as the argument to CntFP.cntsubFP_Disp; their values must stay equal to the F5 to F8
    ''' slots set up in the Shown handler.
    ''' </summary>
    Public Const C_F表示 = 5
    Public Const C_F印刷 = 6
    Public Const C_FＰＤＦ = 7
    Public Const C_FＣＳＶ = 8

    Private Sub FrmH2507MTB_Disp_FormClosed(sender As Object,
                                                e As System.Windows.Forms.FormClosedEventArgs) _
                                                Handles MyBase.FormClosed

    End Sub

    Private Sub FrmH2507MTB_Disp_Shown(sender As Object, e As System.EventArgs) _
                                                     Handles MyBase.Shown

        CntHP.mcntHP_Init()
        CntFP.mcntFP_Init()

        ' subMode_Disp fills header slot 0, the title; slots 1 to 8 below follow as label and
        ' value pairs.
        subMode_Disp()


        CntHP.mcntHP_NAME(1) = gstrPGMID
        CntHP.mcntHP_NAME(2) = ""
        CntHP.mcntHP_NAME(3) = "店舗番号:"
        ' Format with ####0 prints no leading zeros but at least one digit, so 7 gives "7" and 0
        ' gives "0".
        CntHP.mcntHP_NAME(4) = Format(gintIni店舗, "####0")
        CntHP.mcntHP_NAME(5) = "端末番号:"
        CntHP.mcntHP_NAME(6) = Format(gintIni端末, "####0")

        CntHP.mcntHP_NAME(7) = "担当者:"
        CntHP.mcntHP_NAME(8) = Format(glngIni担当者, "####0")

        ' Pushes the header strings set above, slots 0 to 8, onto the panel.
        CntHP.mcntHP_Disp()

        CntFP.mcntFP_Init()         'CntFPの初期化(CntFPの画面に合わせる)

        ' Each key is described by parallel arrays indexed by key number: the enabled flag, the
        ' key label, the button text, and the back and fore colours.
        CntFP.mcntFPintF_FUNC(0) = True
        CntFP.mcntFPintF_FUNC(1) = True
        '戻る
        CntFP.mcntFPstrL_NAME(1) = "F1"
        CntFP.mcntFPstrB_NAME(1) = "戻る"
        CntFP.mcntFPcolBColor(1) = Color.LightCoral
        CntFP.mcntFPcolFColor(1) = Color.Black

        '前分析
        CntFP.mcntFPintF_FUNC(3) = False
        ' F3 starts disabled here; whether it ends up enabled is decided further down from
        ' gintBunseki_Line, after its text and colours are set.
        CntFP.mcntFPstrL_NAME(3) = "F3"
        CntFP.mcntFPstrB_NAME(3) = "前分析"
        CntFP.mcntFPcolBColor(3) = Color.Red
        CntFP.mcntFPcolFColor(3) = Color.White

        '表示
        CntFP.mcntFPintF_FUNC(5) = True
        CntFP.mcntFPstrL_NAME(5) = "F5"
        CntFP.mcntFPstrB_NAME(5) = "表示"
        CntFP.mcntFPcolBColor(5) = Color.FromArgb(190, 255, 190)
        CntFP.mcntFPcolFColor(5) = Color.FromArgb(40, 255, 40)

        '即印字
        CntFP.mcntFPintF_FUNC(6) = True
        CntFP.mcntFPstrL_NAME(6) = "F6"
        CntFP.mcntFPstrB_NAME(6) = "即印字"
        ' The output keys F6 to F8 take their colours from shared globals instead of fixed
        ' colours.
        CntFP.mcntFPcolBColor(6) = gcolB即印字
        CntFP.mcntFPcolFColor(6) = gcolF即印字

        'ＰＤＦ
        CntFP.mcntFPintF_FUNC(7) = True
        CntFP.mcntFPstrL_NAME(7) = "F7"
        CntFP.mcntFPstrB_NAME(7) = "ＰＤＦ"
        CntFP.mcntFPcolBColor(7) = gcolBＰＤＦ
        CntFP.mcntFPcolFColor(7) = gcolFＰＤＦ

        'ＣＳＶ
        CntFP.mcntFPintF_FUNC(8) = True
        CntFP.mcntFPstrL_NAME(8) = "F8"
        CntFP.mcntFPstrB_NAME(8) = "ＣＳＶ"
        CntFP.mcntFPcolBColor(8) = gcolBＣＳＶ
        CntFP.mcntFPcolFColor(8) = gcolFＣＳＶ
        '次分析
        CntFP.mcntFPintF_FUNC(12) = True
        ' F12's enabled flag is decided again further down from gintBunseki_Line and
        ' gintMaxModData.
        CntFP.mcntFPstrL_NAME(12) = "F12"
        CntFP.mcntFPstrB_NAME(12) = "次分析"
        CntFP.mcntFPcolBColor(12) = Color.White
        CntFP.mcntFPcolFColor(12) = Color.Red

        ' Shows the chosen option text of the second radio group and the date taken from the
        ' print-range form; only option 6 shows a From-To range, and a gintRbnFlag2 outside 1 to 6
        ' leaves both labels unchanged.
        With gudtラジオボックス項目Data(2)
            Select Case gintRbnFlag2
                Case 1
                    lblRbn2.Text = .mstrchkNm1
                    lblDate.Text = gFrmプリント範囲.txt日付From.Text
                Case 2
                    lblRbn2.Text = .mstrchkNm2
                    lblDate.Text = gFrmプリント範囲.txt日付From.Text
                Case 3
                    lblRbn2.Text = .mstrchkNm3
                    lblDate.Text = gFrmプリント範囲.txt日付From.Text
                Case 4
                    lblRbn2.Text = .mstrchkNm4
                    lblDate.Text = gFrmプリント範囲.txt日付From.Text
                Case 5
                    lblRbn2.Text = .mstrchkNm5
                    lblDate.Text = gFrmプリント範囲.txt日付From.Text
                Case 6
                    lblRbn2.Text = .mstrchkNm6
                    lblDate.Text = gFrmプリント範囲.txt日付From.Text & "-" & gFrmプリント範囲.txt日付To.Text
            End Select

        End With

        '前分析選択ができるかを判定する
        If gintBunseki_Line > 1 Then
            ' F3 (previous analysis) needs a level to go back to: with gintBunseki_Line at 1 it is
            ' off, and at 2 or more it is on.
            CntFP.mcntFPintF_FUNC(3) = True
        Else
            CntFP.mcntFPintF_FUNC(3) = False
        End If

        If gintBunseki_Line < gintMaxModData Then
            CntFP.mcntFPintF_FUNC(12) = True
        Else
            CntFP.mcntFPintF_FUNC(12) = False
        End If

        ' Draws the panel with the key settings just made; the argument here is 1, while later
        ' redraws pass C_F表示.
        CntFP.cntsubFP_Disp(1)
        ' The grid is bound straight to the shared table, so grid row i is table row i;
        ' SubTotal_No_Disp depends on this and must run after the binding.
        MrsDisp.DataSource = gdtbDisp
        SubTotal_No_Disp()

        ' Focus goes to the grid so row movement starts there at once.
        MrsDisp.Focus()
    End Sub

    '-------------------------------------------------------------------------------
    '   検索方局キーの設定
    '-------------------------------------------------------------------------------

    Private Sub subMode_Disp()

        ' Slot 0 of the header is the screen title: the name of the current analysis mode
        ' (gstrModeName indexed by gintINMode) followed by fixed text.
        CntHP.mcntHP_NAME(0) = gstrModeName(gintINMode) & "売上在庫詳細分析"

    End Sub

    '-------------------------------------------------------------------------------
    '   ファンクション設定処理 
    '------------------------------------------------------------------------------- 
    Private Sub FrmH2507MTB_Disp_KeyDown(sender As Object,
                                            e As System.Windows.Forms.KeyEventArgs) _
                                            Handles MyBase.KeyDown

        ' F1 to F12 give the key number 1 to 12.
        ' KeyPreview on the form lets these keys arrive here even while the grid has focus.
        If (e.KeyCode >= Keys.F1 And e.KeyCode <= Keys.F12) Then
            CntFP.cntFkey_Down_Chk(e.KeyCode - Keys.F1 + 1)
        End If

    End Sub

    '-------------------------------------------------------------------------------
    '   ファンクション設定処理 
    '------------------------------------------------------------------------------- 
    Private Sub CntFP_cntFkey_Down(e As Integer) Handles CntFP.cntFkey_Down

        '戻る
        Select Case e
            ' F1 goes back; 99 marks a plain return for the code reading mintOutMode.
            Case 1
                mintOutMode = 99
                Me.Close()

            ' F3 steps back to the previous analysis with 98; no level check is made here, so the
            ' F3 enable flag set in the Shown handler is what guards the first level.
            Case 3
                mintOutMode = 98
                Me.Close()

            Case 12
                ' gfrmNext is a shared dialog for choosing the next analysis; a gintOutSyori of 99
                ' or more means nothing was chosen, and this form stays open.
                With gfrmNext
                    .ShowDialog()
                    If (.gintOutSyori < 99) AndAlso MrsDisp.CurrentRow IsNot Nothing Then
                        ' This runs before Close because it reads MrsDisp.CurrentRow. An empty
                        ' result has no current row, so nothing is picked and the form stays.
                        SubNext_Bunseki()
                        mintOutMode = .gintOutSyori
                        Me.Close()
                    End If
                End With

            ' F5 preview; like F6 and F8 it does nothing on an empty table, while F7 on an empty
            ' table clears the message line.
            Case C_F表示
                If (gdtbDisp.Rows.Count > 0) Then

                    SubBunseki_Title_Set()

                    With New mFrmRptPrint
                        ' gintPrintType is set before ShowDialog so the report form opened here
                        ' gets the output kind: 1 for F5, 2 for F6 and 3 for F7.
                        gintPrintType = 1
                        .ShowDialog()
                    End With
                End If

            ' F6 prints at once, with one message shown before the report dialog and another after
            ' it.
            Case C_F印刷
                If (gdtbDisp.Rows.Count > 0) Then

                    SubBunseki_Title_Set()

                    With gobjCommDB
                        '印刷中：
                        If (.FncGET_MSG(24, 24) = True) Then
                            CntFP.mcntFPstrMsg = .mstrMsg_1
                        End If
                    End With

                    ' Refresh repaints the panel immediately, so the message is visible before the
                    ' modal report dialog takes over the UI thread.
                    CntFP.cntsubFP_Disp(C_F表示)
                    CntFP.Refresh()


                    With New mFrmRptPrint
                        gintPrintType = 2   '即印字の場合
                        .ShowDialog()
                    End With

                    With gobjCommDB
                        If (.FncGET_MSG(25, 25) = True) Then
                            CntFP.mcntFPstrMsg = .mstrMsg_1
                        End If
                    End With

                    CntFP.cntsubFP_Disp(C_F表示)
                    CntFP.Refresh()

                End If

            ' F7 asks for the output file first through subPDFFile_Out; only a status of 0 opens
            ' the report form, so any other status produces no PDF.
            Case C_FＰＤＦ
                If (gdtbDisp.Rows.Count > 0) Then

                    SubBunseki_Title_Set()

                    With gobjCommDB

                        'ＰＤＦ書出し中：
                        If (.FncGET_MSG(28, 28) = True) Then
                            CntFP.mcntFPstrMsg = .mstrMsg_1
                        End If
                    End With

                    ' Shows the message set above before the file dialog; subPDFFile_Out then
                    ' replaces it with its own result message.
                    CntFP.cntsubFP_Disp(C_F表示)
                    Select Case subPDFFile_Out()
                        Case 0
                            With New mFrmRptPrint
                                gintPrintType = 3
                                .ShowDialog()
                            End With

                            Exit Select
                    End Select
                Else

                    With gobjCommDB

                        '[該当するデータは存在しません]
                        CntFP.mcntFPstrMsg = ""

                    End With

                    ' With no rows the message text is emptied and redrawn, so any earlier message
                    ' disappears.
                    CntFP.cntsubFP_Disp(C_F表示)

                End If

            Case C_FＣＳＶ

                ' F8 writes the CSV only when there are rows; on an empty table nothing happens
                ' and no message is shown.
                If (gdtbDisp.Rows.Count > 0) Then

                    SubBunseki_Title_Set()
                    subＣＳＶ書出処理()

                End If

        End Select

    End Sub

    '-------------------------------------------------------------------------------
    '   分析キー値
    '-------------------------------------------------------------------------------
    Private Sub SubBunseki_Title_Set()

        ' The output keys F5 to F8 call this before producing anything; it resets all five BUNSEKI
        ' slots, then fills slots 1 to 5 from the Tenpo, Dbnri, Bunri, Bumon and Sonota label
        ' trios (title, code, name).
        Dim i As Integer

        For i = 1 To 5
            BUNSEKI(i).strTitle = ""
            BUNSEKI(i).strText = ""
            BUNSEKI(i).strName = ""
        Next

        BUNSEKI(1).strTitle = lblTenpo.Text
        BUNSEKI(1).strText = lblTenpoCD.Text
        BUNSEKI(1).strName = lblTenpoNm.Text

        BUNSEKI(2).strTitle = lblDbnri.Text
        BUNSEKI(2).strText = lblDbnriCD.Text
        BUNSEKI(2).strName = lblDbnriNm.Text

        BUNSEKI(3).strTitle = lblBunri.Text
        BUNSEKI(3).strText = lblBunriCD.Text
        BUNSEKI(3).strName = lblBunriNM.Text

        BUNSEKI(4).strTitle = lblBumon.Text
        BUNSEKI(4).strText = lblBumonCD.Text
        BUNSEKI(4).strName = lblBumonNM.Text

        BUNSEKI(5).strTitle = lblSonota.Text
        BUNSEKI(5).strText = lblSonotaCD.Text
        BUNSEKI(5).strName = lblSonotaNM.Text

    End Sub
    '-------------------------------------------------------------------------------
    '   分析キー値
    '-------------------------------------------------------------------------------
    Private Sub SubNext_Bunseki()
        Dim intLine As Integer
        Dim strKey As String
        Dim strMeisyou As String

        ' Uses the grid's current row, so a current row must exist; the F12 path checks CurrentRow
        ' before calling. Cell 0 holds the key and cell 1 the name.
        intLine = MrsDisp.CurrentRow.Index
        strKey = CStr(MrsDisp.Rows(intLine).Cells(0).Value)

        strMeisyou = CStr(MrsDisp.Rows(intLine).Cells(1).Value)

        ' The choice goes into the slot of the current level, gintBunseki_Line, together with the
        ' mode it was made in.
        BUNSEKI(gintBunseki_Line).intMode = gintINMode

        ' Either sentinel key string is stored as the key "ALL" with intALL 0, and strKeyNM is not
        ' written, so it keeps whatever it held before; any other key is stored with intALL 1 and
        ' the name from cell 1.
        If (strKey = "9999999999999999" Or strKey = "zzzzzzzzzzzzzzzz") Then
            BUNSEKI(gintBunseki_Line).intALL = 0
            BUNSEKI(gintBunseki_Line).strKey = "ALL"
        Else
            BUNSEKI(gintBunseki_Line).intALL = 1
            BUNSEKI(gintBunseki_Line).strKey = strKey
            BUNSEKI(gintBunseki_Line).strKeyNM = strMeisyou
        End If

    End Sub

    '-------------------------------------------------------------------------------
    '   ダブルクリック
    '-------------------------------------------------------------------------------
    Private Sub MrsDisp_CellMouseDoubleClick(sender As Object,
                                         e As GrapeCity.Win.MultiRow.CellMouseEventArgs) _
                                         Handles MrsDisp.CellMouseDoubleClick
        Dim intLine As Integer
        Dim strKey As String
        Dim strMeisyou As String

        ' Double-click is the mouse route to the next analysis. It works only below level 7 and
        ' only on data rows (a header click gives RowIndex -1), and it uses the clicked row
        ' instead of the current row, with the same sentinel handling as SubNext_Bunseki.
        If (gintBunseki_Line < 7) Then
            If e.RowIndex >= 0 Then


                With gfrmNext
                    .ShowDialog()
                    ' A value of 99 or more from the dialog cancels; nothing is stored and the
                    ' form stays open.
                    If (.gintOutSyori < 99) Then
                        intLine = e.RowIndex
                        strKey = CStr(MrsDisp.Rows(intLine).Cells(0).Value)

                        strMeisyou = CStr(MrsDisp.Rows(intLine).Cells(1).Value)

                        BUNSEKI(gintBunseki_Line).intMode = gintINMode

                        If (strKey = "9999999999999999" Or strKey = "zzzzzzzzzzzzzzzz") Then
                            BUNSEKI(gintBunseki_Line).intALL = 0
                            BUNSEKI(gintBunseki_Line).strKey = "ALL"
                        Else
                            BUNSEKI(gintBunseki_Line).intALL = 1
                            BUNSEKI(gintBunseki_Line).strKey = strKey
                            BUNSEKI(gintBunseki_Line).strKeyNM = strMeisyou
                        End If

                        ' Passes the dialog's choice on as the exit code before closing.
                        mintOutMode = .gintOutSyori
                        Me.Close()

                    End If
                End With

            End If
        End If
    End Sub

    '-------------------------------------------------------------------------------
    '   ヘッダークリック
    '-------------------------------------------------------------------------------
    Private Sub MrsDisp_CellMouseClick(sender As Object,
                                   e As GrapeCity.Win.MultiRow.CellMouseEventArgs) _
                                    Handles MrsDisp.CellMouseClick
        '----------------------------
        Dim STRname As String
        Dim STRsort As String = ""


        Dim dtView2 As System.Data.DataView
        Dim drview1 As System.Data.DataRowView
        Dim dtb As DataTable
        '----------------------------
        If (e.RowIndex = -1) Then

            ' Only header cells (RowIndex -1) sort. gintSortMode is one toggle shared by all
            ' columns: 0 gives a descending sort and sets 1, and 1 gives ascending and sets 0. So
            ' the first click on any header sorts descending, and a click on another column after
            ' that sorts it ascending.
            STRname = e.CellName
            ' Any other gintSortMode value leaves STRsort empty and the mode unchanged.
            Select Case gintSortMode
                Case 0
                    Select Case STRname
                        Case "lblHKEY"
                            ' Each column sorts by itself first, then by related figures, then by
                            ' ORDER and KEY, so equal values come out in a repeatable order; for
                            ' the key column, ORDER and KEY are the whole sort.
                            STRsort = " ORDER desc, KEY desc "

                        Case "lblHNM"
                            STRsort = " NAME desc "

                        Case "lblKOSU"
                            STRsort = " KOSU desc , URKEI desc , KYAKU desc , ORDER , KEY "

                        Case "lblKOSU_KYA"
                            ' Per-customer and ratio columns break ties first on the plain column
                            ' of their group, here KOSU, then on sales and customers.
                            STRsort = " KOSU_KYA Desc , KOSU desc , URKEI desc , KYAKU desc , ORDER , KEY "

                        Case "lblKOSU_HI"
                            STRsort = " KOSU_HI Desc , KOSU desc , URKEI desc , KYAKU desc , ORDER , KEY "

                        Case "lblKOSU_ZHI"
                            STRsort = " KOSU_ZHI Desc , KOSU desc , URKEI desc , KYAKU desc , ORDER , KEY "

                        Case "lblKYAKU"
                            STRsort = " KYAKU desc , URKEI desc , KOSU desc , ORDER , KEY "

                        Case "lblKYAKU_HI"
                            STRsort = " KYAKU_HI Desc , KYAKU desc , URKEI desc , KOSU desc , ORDER , KEY "

                        Case "lblKYAKU_ZHI"
                            STRsort = " KYAKU_ZHI Desc , KYAKU desc , URKEI desc , KOSU desc , ORDER , KEY "

                        Case "lblURKEI"
                            STRsort = "  URKEI desc , KOSU desc , KYAKU desc , ORDER , KEY "

                        Case "lblURKEI_KYA"
                            STRsort = "  URKEI_KYA desc , URKEI desc , KOSU desc , KYAKU desc , ORDER , KEY "

                        Case "lblURKEI_KOU"
                            STRsort = "  URKEI_KOU desc , URKEI desc , KOSU desc , KYAKU desc , ORDER , KEY "

                        Case "lblURKEI_HI"
                            STRsort = "  URKEI_HI desc , URKEI desc , KOSU desc , KYAKU desc , ORDER , KEY "

                        Case "lblURKEI_NEBI"
                            STRsort = "  URKEI_NEBI desc , URKEI desc , KOSU desc , KYAKU desc , ORDER , KEY "

                        Case "lblURKEI_ZHI"
                            STRsort = "  URKEI_ZHI desc , URKEI desc , KOSU desc , KYAKU desc , ORDER , KEY "

                        Case "lblSORI"
                            STRsort = "  SORI desc , URKEI desc , KOSU desc , KYAKU desc , ORDER , KEY "

                        Case "lblSORI_RITU"
                            STRsort = "  SORI_RITU desc , SORI desc , URKEI desc , KOSU desc , KYAKU desc , ORDER , KEY "

                        Case "lblSORI_HI"
                            STRsort = "  SORI_HI desc , SORI desc , URKEI desc , KOSU desc , KYAKU desc , ORDER , KEY "

                        Case "lblSORI_ZHI"
                            STRsort = "  SORI_ZHI desc , SORI desc , URKEI desc , KOSU desc , KYAKU desc , ORDER , KEY "

                        Case "lblYOS_UHI"
                            STRsort = "  YOS_UHI desc , URKEI desc , KOSU desc , KYAKU desc , ORDER , KEY "

                        Case "lblYOS_SHI"
                            STRsort = "  YOS_SHI desc , SORI desc ,  URKEI desc , KOSU desc , KYAKU desc , ORDER , KEY "

                        Case "lblZKOSU"
                            ' Stock columns break ties on the other stock figures (ZKOSU, ZDKEI,
                            ' ZUKEI) instead of on sales.
                            STRsort = " ZKOSU desc , ZDKEI desc , ZUKEI desc , ORDER , KEY "

                        Case "lblZDKEI"
                            STRsort = " ZDKEI desc , ZKOSU desc , ZUKEI desc , ORDER , KEY "

                        Case "lblZUKEI"
                            STRsort = " ZUKEI desc , ZKOSU desc , ZDKEI desc , ORDER , KEY "

                        Case "lblZDKEI_HI"
                            ' The lblZDKEI_HI header sorts on the ZAIKO_HI field.
                            STRsort = " ZAIKO_HI desc , ZDKEI desc , ZKOSU desc , ZUKEI desc , ORDER , KEY "

                        Case "lblKAITEN"
                            STRsort = " KAITEN desc , ZDKEI desc , ZKOSU desc , ZUKEI desc , ORDER , KEY "

                        Case "lblSYOUKA"
                            STRsort = " SYOUKA desc , ZDKEI desc , ZKOSU desc , ZUKEI desc , ORDER , KEY "

                        Case "lblSONEKI"
                            STRsort = " SONEKI desc , ZDKEI desc , ZKOSU desc , ZUKEI desc , ORDER , KEY "

                        Case "lblYOS_ZHI"
                            STRsort = " YOS_ZHI desc , ZDKEI desc , ZKOSU desc , ZUKEI desc , ORDER , KEY "

                    End Select

                    gintSortMode = 1
                Case 1
                    Select Case STRname
                        Case "lblHKEY"
                            ' Same column lists as the descending branch without desc; when a
                            ' column is added, both branches have to be changed together.
                            STRsort = " ORDER , KEY "

                        Case "lblHNM"
                            STRsort = " NAME "

                        Case "lblKOSU"
                            STRsort = " KOSU , URKEI , KYAKU , ORDER , KEY "

                        Case "lblKOSU_KYA"
                            STRsort = " KOSU_KYA , KOSU , URKEI , KYAKU , ORDER , KEY "

                        Case "lblKOSU_HI"
                            STRsort = " KOSU_HI , KOSU , URKEI , KYAKU , ORDER , KEY "

                        Case "lblKOSU_ZHI"
                            STRsort = " KOSU_ZHI , KOSU , URKEI , KYAKU , ORDER , KEY "

                        Case "lblKYAKU"
                            STRsort = " KYAKU , URKEI , KOSU , ORDER , KEY "

                        Case "lblKYAKU_HI"
                            STRsort = " KYAKU_HI , KYAKU , URKEI , KOSU , ORDER , KEY "

                        Case "lblKYAKU_ZHI"
                            STRsort = " KYAKU_ZHI , KYAKU , URKEI , KOSU , ORDER , KEY "

                        Case "lblURKEI"
                            STRsort = " URKEI , KOSU , KYAKU , ORDER , KEY "

                        Case "lblURKEI_KYA"
                            STRsort = " URKEI_KYA , URKEI , KOSU , KYAKU , ORDER , KEY "

                        Case "lblURKEI_KOU"
                            STRsort = " URKEI_KOU , URKEI , KOSU , KYAKU , ORDER , KEY "

                        Case "lblURKEI_HI"
                            STRsort = " URKEI_HI , URKEI , KOSU , KYAKU , ORDER , KEY "

                        Case "lblURKEI_NEBI"
                            STRsort = " URKEI_NEBI , URKEI , KOSU , KYAKU , ORDER , KEY "

                        Case "lblURKEI_ZHI"
                            STRsort = " URKEI_ZHI , URKEI , KOSU , KYAKU , ORDER , KEY "

                        Case "lblSORI"
                            STRsort = " SORI , URKEI , KOSU , KYAKU , ORDER , KEY "

                        Case "lblSORI_RITU"
                            STRsort = " SORI_RITU , SORI , URKEI , KOSU , KYAKU , ORDER , KEY "

                        Case "lblSORI_HI"
                            STRsort = " SORI_HI , SORI , URKEI , KOSU , KYAKU , ORDER , KEY "

                        Case "lblSORI_ZHI"
                            STRsort = " SORI_ZHI , SORI , URKEI , KOSU , KYAKU , ORDER , KEY "

                        Case "lblYOS_UHI"
                            STRsort = " YOS_UHI , URKEI , KOSU , KYAKU , ORDER , KEY "

                        Case "lblYOS_SHI"
                            STRsort = " YOS_SHI , SORI , URKEI , KOSU , KYAKU , ORDER , KEY "

                        Case "lblZKOSU"
                            STRsort = " ZKOSU , ZDKEI , ZUKEI , ORDER , KEY "

                        Case "lblZDKEI"
                            STRsort = " ZDKEI , ZKOSU , ZUKEI , ORDER , KEY "

                        Case "lblZUKEI"
                            STRsort = " ZUKEI , ZKOSU , ZDKEI , ORDER , KEY "

                        Case "lblZDKEI_HI"
                            STRsort = " ZAIKO_HI , ZDKEI , ZKOSU , ZUKEI , ORDER , KEY "

                        Case "lblKAITEN"
                            STRsort = " KAITEN , ZDKEI , ZKOSU , ZUKEI , ORDER , KEY "

                        Case "lblSYOUKA"
                            STRsort = " SYOUKA , ZDKEI , ZKOSU , ZUKEI , ORDER , KEY "

                        Case "lblSONEKI"
                            STRsort = " SONEKI , ZDKEI , ZKOSU , ZUKEI , ORDER , KEY "

                        Case "lblYOS_ZHI"
                            STRsort = " YOS_ZHI , ZDKEI , ZKOSU , ZUKEI , ORDER , KEY "

                    End Select


                    gintSortMode = 0


            End Select

            ' DefaultView is used only to read the rows in sorted order. An empty STRsort, from a
            ' cell name not listed above, removes any sort, so the rows come out in the table's
            ' stored order.
            dtView2 = gdtbDisp.DefaultView                  ' defaultを設定
            dtb = gdtbDisp.Clone                   ' 項目のみコピー。データは、コピーされません。


            ' Copying into the new table makes the sorted order the table's physical order, not
            ' only the view's, so it becomes the grid's row order too.
            dtView2.Sort = STRsort                     ' ソートを設定

            For Each drview1 In dtView2
                ' ImportRow copies each row, so clearing the old table afterwards leaves the new
                ' one intact.
                dtb.ImportRow(drview1.Row)          ' 行のインポート
            Next

            gdtbDisp.Clear()             ' データの消去
            ' The shared gdtbDisp now refers to the re-ordered table, so the CSV export and
            ' SubTotal_No_Disp, which walk gdtbDisp.Rows, see the same order as the grid.
            gdtbDisp = dtb                  ' バインディングをデータビューから直にデータテーブルへ変更
            MrsDisp.DataSource = gdtbDisp
            ' Rebinding rebuilds the grid rows, so the total row's key cell has to be hidden again
            ' at its new position.
            SubTotal_No_Disp()
        End If

    End Sub

    '------------------------------------------------------------------------------- 
    '   行 Enter 
    ' 
    '-------------------------------------------------------------------------------
    Private Sub MrsDisp_RowEnter(sender As Object,
                                 e As GrapeCity.Win.MultiRow.CellEventArgs) _
                                 Handles MrsDisp.RowEnter

        ' Red text marks the row holding the cursor; RowLeave sets it back.
        MrsDisp.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Red


    End Sub

    '------------------------------------------------------------------------------- 
    '   行 leave 
    '-------------------------------------------------------------------------------
    Private Sub MrsDisp_RowLeave(sender As Object,
                                 e As GrapeCity.Win.MultiRow.CellEventArgs) _
                                 Handles MrsDisp.RowLeave

        ' Leaving a row resets both the background to white and the text to black, so any other
        ' colour set on the row is lost.
        MrsDisp.Rows(e.RowIndex).BackColor = Color.White

        MrsDisp.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Black


    End Sub

    '-------------------------------------------------------------------------------
    '   合計行の表示設定処理
    '-------------------------------------------------------------------------------
    Public Sub SubTotal_No_Disp()

        Dim DRw As System.Data.DataRow
        Dim intAnalysisTotal As Integer
        Dim istr As Integer

        ' Finds the first row whose TOTAL field is 1 and hides its key cell in the grid at the
        ' same index, which holds because the grid is bound to this table. Only the first such row
        ' is changed; with none, nothing is hidden.
        For istr = 0 To gdtbDisp.Rows.Count - 1
            DRw = gdtbDisp.Rows(istr)
            intAnalysisTotal = DRw.Item("TOTAL")
            If (intAnalysisTotal = 1) Then
                MrsDisp.Rows(istr).Cells(0).Visible = False
                Exit For
            End If

        Next

    End Sub

    '-------------------------------------------------------------------------------
    '   フォームロード処理
    '-------------------------------------------------------------------------------
    Private Sub FrmH2507MTB_Disp_Load(sender As Object,
                                          e As EventArgs) Handles MyBase.Load

        ' No title bar or close box is shown; the exits in this form are F1, F3, F12 and a
        ' double-click, each setting mintOutMode first.
        Me.ControlBox = False                                            'コントロールボックス無し
        Me.Text = " "                                                   'フォームタイトル無し
        Me.SizeGripStyle = Windows.Forms.SizeGripStyle.Hide             'サイズ調整グリップ無し
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Fixed3D      'タイトルバー無し(タイトルバー無し+コントロールボックス無し)

    End Sub

    ''' <summary>
    ''' Asks for a CSV target, writes a header line and one line per detail row, and reports each
    ''' outcome on the function-key panel's message line.
    ''' </summary>
    Private Sub subＣＳＶ書出処理()
        Dim strCSV_Title As String

        '書出し中：
        strCSV_Title = gstrModeName(gintINMode) & "売上詳細分析表"

        With gobjCommDB

            If (.FncGET_MSG(26, 26) = True) Then                         'ＣＳＶ書出し中：
                CntFP.mcntFPstrMsg = .mstrMsg_1
            End If

        End With

        CntFP.cntsubFP_Disp(C_F表示)

        gobjCommDB.mstrCSV_Write_Title = Replace(Replace(strCSV_Title, "　", ""), " ", "") & "ＣＳＶ書出し"
        ' With gintIniCSV_WRITE_Last set to 1 the dialog starts in the folder of the last
        ' successful export; otherwise it starts in the configured folder.
        If gintIniCSV_WRITE_Last = 1 Then
            gobjCommDB.mstrCSV_Write_Path = gstrIniCSV_WRITE_PATHLast
        Else
            gobjCommDB.mstrCSV_Write_Path = gstrIniCSV_WRITE_PATH
        End If
        gobjCommDB.mstrCSV_Write_Name = Replace(Replace(strCSV_Title, "　", ""), " ", "") & "_" & gstrPGMID & ".csv"
        gobjCommDB.mstrCSV_Write_Filter = "CSVファイル(*.csv)|*.CSV"
        gobjCommDB.mstrCSV_Write_Filter_Chk = ".CSV"

        ' Runs the file selection; the result comes back in mintCSV_Write_Status, and
        ' mstrCSV_Write_Path is read afterwards as the folder to remember.
        gobjCommDB.pfcCSV_Write_Main()


        ' Status 0 goes on to the writing; 1, 2 and any other value only show a message.
        Select Case gobjCommDB.mintCSV_Write_Status
            Case 0

                ' The head and the items are written in that order. A failure in either has
                ' already shown a message box, and the completion message and the remembered
                ' folder are set only when both succeed.
                If fncCSV_Write_Head(strCSV_Title) = True Then

                    If fncCSV_Write_Item() = True Then
                        With gobjCommDB
                            If (.FncGET_MSG(27, 27) = True) Then
                                CntFP.mcntFPstrMsg = .mstrMsg_1
                            End If

                        End With
                        CntFP.cntsubFP_Disp(C_F表示)
                        ' Remembered so the next export can start here when gintIniCSV_WRITE_Last
                        ' is 1.
                        gstrIniCSV_WRITE_PATHLast = gobjCommDB.mstrCSV_Write_Path
                    End If
                End If
            Case 1

                With gobjCommDB
                    If (.FncGET_MSG(21, 21) = True) Then                         '書き込みで使用するファイルはすでにオープンされています
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If

                End With
                CntFP.cntsubFP_Disp(C_F表示)
            Case 2

                With gobjCommDB
                    If (.FncGET_MSG(23, 23) = True) Then                         '指定されたファイルが見つかりません。
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If

                End With
                CntFP.cntsubFP_Disp(C_F表示)
            Case Else

                'CSV書き込み処理で異常が発生しました。
                With gobjCommDB
                    If (.FncGET_MSG(20, 20) = True) Then                         'CSV書き込み処理で異常が発生しました。
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If

                End With
                CntFP.cntsubFP_Disp(C_F表示)

        End Select

    End Sub

    ''' <summary>
    ''' Returns True only when both the first write call below and the header line succeed; each
    ''' failure path shows its own message box.
    ''' </summary>
    Private Function fncCSV_Write_Head(ByVal strFileTitle As String) As Boolean
        Dim strDetineName As String

        fncCSV_Write_Head = True
        '----------------------------------------------------------------
        strDetineName = Replace(Replace(strFileTitle, "　", ""), " ", "") & "_" & gstrPGMID

        ' The second argument is False on this call and True on every line written after it.
        If (gobjCommDB.pfcCSV_Write_Item(gstrPGMID, False, strDetineName) = True) Then
            '↓タイトル
            If (fncCSV_Write_Title() = True) Then
                fncCSV_Write_Head = True
            Else
                fncCSV_Write_Head = False
            End If
        Else

            'CSV書き込み処理で異常が発生しました。
            With gobjCommDB
                If (.FncGET_MSG(20, 20) = True) Then                         'CSV書き込み処理で異常が発生しました。
                    MsgBox(.mstrMsg_1)
                End If

            End With

            fncCSV_Write_Head = False

        End If

    End Function

    Private Function fncCSV_Write_Title() As Boolean
        Dim strDetineName As String
        strDetineName = ""

        ' Builds the header line in the column order of fncCSV_Write_Item: two key columns named
        ' from the mode name, names 5 to 23 of header set 2, then names taken from sets 1 and 2 in
        ' a fixed mixed order. That makes 29 columns in all, each followed by a comma; moving a
        ' name here means moving its field there too.
        With gudt帳票ヘッダー項目Data(2)
            strDetineName = strDetineName & gstrModeName(gintINMode) & ","
            strDetineName = strDetineName & gstrModeName(gintINMode) & "名称,"
            strDetineName = strDetineName & .mstrHeaderNm5 & ","
            strDetineName = strDetineName & .mstrHeaderNm6 & ","
            strDetineName = strDetineName & .mstrHeaderNm7 & ","
            strDetineName = strDetineName & .mstrHeaderNm8 & ","
            strDetineName = strDetineName & .mstrHeaderNm9 & ","
            strDetineName = strDetineName & .mstrHeaderNm10 & ","
            strDetineName = strDetineName & .mstrHeaderNm11 & ","
            strDetineName = strDetineName & .mstrHeaderNm12 & ","
            strDetineName = strDetineName & .mstrHeaderNm13 & ","
            strDetineName = strDetineName & .mstrHeaderNm14 & ","
            strDetineName = strDetineName & .mstrHeaderNm15 & ","
            strDetineName = strDetineName & .mstrHeaderNm16 & ","
            strDetineName = strDetineName & .mstrHeaderNm17 & ","
            strDetineName = strDetineName & .mstrHeaderNm18 & ","
            strDetineName = strDetineName & .mstrHeaderNm19 & ","
            strDetineName = strDetineName & .mstrHeaderNm20 & ","
            strDetineName = strDetineName & .mstrHeaderNm21 & ","
            strDetineName = strDetineName & .mstrHeaderNm22 & ","
            strDetineName = strDetineName & .mstrHeaderNm23 & ","
        End With

        ' The order from here is not numeric (28 and 29 of set 1, 27 and 26 of set 2, 30 of set 1,
        ' then 28, 25 and 29 of set 2), and each name must stay at the same position as its item
        ' column.
        With gudt帳票ヘッダー項目Data(1)
            strDetineName = strDetineName & .mstrHeaderNm28 & ","
            strDetineName = strDetineName & .mstrHeaderNm29 & ","
        End With

        With gudt帳票ヘッダー項目Data(2)
            strDetineName = strDetineName & .mstrHeaderNm27 & ","
            strDetineName = strDetineName & .mstrHeaderNm26 & ","
        End With

        With gudt帳票ヘッダー項目Data(1)
            strDetineName = strDetineName & .mstrHeaderNm30 & ","
        End With

        With gudt帳票ヘッダー項目Data(2)
            strDetineName = strDetineName & .mstrHeaderNm28 & ","
            strDetineName = strDetineName & .mstrHeaderNm25 & ","
            strDetineName = strDetineName & .mstrHeaderNm29 & ","
        End With

        ' The header goes out as its own line with True, after the first call made in
        ' fncCSV_Write_Head.
        If (gobjCommDB.pfcCSV_Write_Item(gstrPGMID, True, strDetineName) = True) Then
            '↓タイトル
            fncCSV_Write_Title = True
        Else

            'CSV書き込み処理で異常が発生しました。
            With gobjCommDB
                If (.FncGET_MSG(20, 20) = True) Then                         'CSV書き込み処理で異常が発生しました。
                    MsgBox(.mstrMsg_1)
                End If

            End With

            fncCSV_Write_Title = False

        End If

    End Function

    Private Function fncCSV_Write_Item() As Boolean
        Dim strName As String
        Dim intLine As Integer

        intLine = 0
        fncCSV_Write_Item = True

        ' Progress: slot 0 holds the total row count and slot 1 the rows done so far, drawn by
        ' cntsubFP_Disp with C_F印刷 on every row, total rows included.
        CntFP.mcntFPintPbar(0) = gdtbDisp.Rows.Count
        CntFP.mcntFPintPbar(1) = intLine

        For Each dtbRow As DataRow In gdtbDisp.Rows
            intLine = intLine + 1

            CntFP.mcntFPintPbar(1) = intLine
            CntFP.cntsubFP_Disp(C_F印刷)

            strName = ""

            ' Only rows with TOTAL 0 are written, so total rows count toward progress but are left
            ' out of the file.
            If (CInt(dtbRow.Item("TOTAL")) = 0) Then
                ' A key or name that holds a comma is quoted, its quotes doubled, so the columns
                ' after it keep their place.
                strName = strName & If(InStr(CStr(dtbRow.Item("KEY")), ",") > 0, """" & Replace(CStr(dtbRow.Item("KEY")), """", """""") & """", CStr(dtbRow.Item("KEY"))) & ","
                strName = strName & If(InStr(CStr(dtbRow.Item("NAME")), ",") > 0, """" & Replace(CStr(dtbRow.Item("NAME")), """", """""") & """", CStr(dtbRow.Item("NAME"))) & ","
                ' Format "0" rounds to a whole number and "0.00" keeps two decimals, so 3.14159
                ' gives "3.14"; each field is followed by a comma, the last one included.
                strName = strName & Format(dtbRow.Item("KOSU"), "0") & ","
                strName = strName & Format(dtbRow.Item("KOSU_KYA"), "0.0") & ","
                strName = strName & Format(dtbRow.Item("KOSU_HI"), "0.00") & ","
                strName = strName & Format(dtbRow.Item("KOSU_ZHI"), "0.00") & ","
                strName = strName & Format(dtbRow.Item("KYAKU"), "0") & ","
                strName = strName & Format(dtbRow.Item("KYAKU_HI"), "0.00") & ","
                strName = strName & Format(dtbRow.Item("KYAKU_ZHI"), "0.00") & ","
                strName = strName & Format(dtbRow.Item("URKEI"), "0") & ","
                strName = strName & Format(dtbRow.Item("URKEI_KYA"), "0") & ","
                strName = strName & Format(dtbRow.Item("URKEI_KOU"), "0") & ","
                strName = strName & Format(dtbRow.Item("URKEI_HI"), "0.00") & ","
                strName = strName & Format(dtbRow.Item("URKEI_NEBI"), "0") & ","
                strName = strName & Format(dtbRow.Item("URKEI_ZHI"), "0.00") & ","
                strName = strName & Format(dtbRow.Item("SORI"), "0") & ","
                ' SORI_RITU is multiplied by 100 before formatting, so 0.2345 is written as
                ' "23.45".
                strName = strName & Format(CDec(dtbRow.Item("SORI_RITU")) * 100, "0.00") & ","
                strName = strName & Format(dtbRow.Item("SORI_HI"), "0.00") & ","
                strName = strName & Format(dtbRow.Item("SORI_ZHI"), "0.00") & ","
                strName = strName & Format(dtbRow.Item("YOS_UHI"), "0.00") & ","
                strName = strName & Format(dtbRow.Item("YOS_SHI"), "0.00") & ","
                strName = strName & Format(dtbRow.Item("ZKOSU"), "0") & ","
                strName = strName & Format(dtbRow.Item("ZDKEI"), "0") & ","
                strName = strName & Format(dtbRow.Item("ZUKEI"), "0") & ","
                strName = strName & Format(dtbRow.Item("ZAIKO_HI"), "0.00") & ","
                strName = strName & Format(dtbRow.Item("KAITEN"), "0.00") & ","
                strName = strName & Format(dtbRow.Item("SYOUKA"), "0.00") & ","
                strName = strName & Format(dtbRow.Item("SONEKI"), "0.00") & ","
                strName = strName & Format(dtbRow.Item("YOS_ZHI"), "0.00") & ","

                ' Each line goes through the same write call with True; the first failure shows a
                ' message box, returns False and stops the loop, so the completion message is not
                ' shown.
                If (gobjCommDB.pfcCSV_Write_Item(gstrPGMID, True, strName) = True) Then
                Else

                    'CSV書き込み処理で異常が発生しました。
                    With gobjCommDB
                        If (.FncGET_MSG(20, 20) = True) Then                         'CSV書き込み処理で異常が発生しました。
                            MsgBox(.mstrMsg_1)
                        End If

                    End With

                    fncCSV_Write_Item = False
                    Exit For

                End If
            End If
        Next

    End Function

    ''' <summary>
    ''' Sets up and runs the same file-selection step as the CSV export, this time for a PDF, and
    ''' returns its status: 0 lets the caller open the report form, and any other value has already
    ''' shown a message here.
    ''' </summary>
    Function subPDFFile_Out() As Integer

        Dim strPDF_Title As String

        strPDF_Title = gstrModeName(gintINMode) & "売上詳細分析表"


        '［ＰＤＦ書出し中：」
        gobjCommDB.mstrCSV_Write_Title = Replace(Replace(strPDF_Title, "　", ""), " ", "") & "ＰＤＦ書出し"
        ' The PDF always starts in the configured PDF folder; unlike the CSV export, no last-used
        ' folder is read or saved.
        gobjCommDB.mstrCSV_Write_Path = gstrIniPDF_PATH
        gobjCommDB.mstrCSV_Write_Name = Replace(Replace(strPDF_Title, "　", ""), " ", "") & "_" & gstrPGMID & ".PDF"
        gobjCommDB.mstrCSV_Write_Filter = "PDFファイル(*.pdf)|*.PDF"
        gobjCommDB.mstrCSV_Write_Filter_Chk = ".PDF"


        gobjCommDB.pfcCSV_Write_Main()


        ' Each status only sets the panel message; the PDF itself is produced by the caller after
        ' a 0.
        Select Case gobjCommDB.mintCSV_Write_Status
            Case 0

                With gobjCommDB
                    If (.FncGET_MSG(29, 29) = True) Then                         'ＰＤＦ書出し中
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                End With

                CntFP.cntsubFP_Disp(C_F表示)
            Case 1

                With gobjCommDB
                    If (.FncGET_MSG(21, 21) = True) Then                         '書き込みで使用するファイルはすでにオープンされています
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If

                End With
                CntFP.cntsubFP_Disp(C_F表示)
            Case 2

                With gobjCommDB
                    If (.FncGET_MSG(22, 22) = True) Then                         '指定されたファイルが見つかりません。
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If

                End With
                CntFP.cntsubFP_Disp(C_F表示)
            Case Else

                'CSV書き込み処理で異常が発生しました。
                With gobjCommDB
                    If (.FncGET_MSG(20, 20) = True) Then                         'CSV書き込み処理で異常が発生しました。
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If

                End With

                CntFP.cntsubFP_Disp(C_F表示)

        End Select

        ' Returned unchanged so CntFP_cntFkey_Down can decide whether to open the report form.
        Return gobjCommDB.mintCSV_Write_Status

    End Function

End Class
