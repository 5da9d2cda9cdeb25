''' <summary>The program from Sub Main, through its main window, the analysis loop and the Next dialog.</summary>
<TestFixture>
Public Class LoopTests

    <Test>
    Public Sub Start_ShowsMainWindow_F1Ends()
        ' Run starts its timer before calling Main, so the steps run inside the main window's own
        ' modal loop.
        Run(AddressOf Main,
            Sub()
                Dim frm As FrmH2507MTB = CType(Top(), FrmH2507MTB)
                ' The asserts check the header title, both date boxes filled on opening, button 1
                ' labelled 終了, and F1 and F5 both enabled; And on two Booleans is True only when
                ' both are.
                Assert.That(frm.CntHP.mcntHP_NAME(0), [Is].EqualTo("売上在庫詳細分析"))
                Assert.That(frm.txt日付From.Text, [Is].Not.Empty)
                Assert.That(frm.txt日付To.Text, [Is].Not.Empty)
                Assert.That(frm.CntFP.mcntFPstrB_NAME(1), [Is].EqualTo("終了"))
                Assert.That(frm.CntFP.mcntFPintF_FUNC(1) And frm.CntFP.mcntFPintF_FUNC(5), [Is].True)
                Key(frm, Keys.F1)
            End Sub)
        ' F1 on the main window ends Main itself: the body has returned and no window is left
        ' open.
        Assert.That(Application.OpenForms.Count, [Is].EqualTo(0))
    End Sub


    <Test>
    Public Sub Analysis_ShowsFirstMode_F1GoesBack_F5StartsOver()
        ' chk runs after each F5, so the second start from the main window must show the same
        ' first level as the first, not what the first visit left.
        Dim chk As Action = Sub()
                                Dim frm As FrmH2507MTB_Disp = CType(Top(), FrmH2507MTB_Disp)
                                Assert.That(frm.CntHP.mcntHP_NAME(0), [Is].EqualTo("店舗売上在庫詳細分析"))
                                Assert.That({frm.CntHP.mcntHP_NAME(1), frm.CntHP.mcntHP_NAME(4), frm.CntHP.mcntHP_NAME(6), frm.CntHP.mcntHP_NAME(8)},
                                            [Is].EqualTo({"H2507MTB", "12", "3", "1001"}))
                                Assert.That(frm.lblRbn2.Text, [Is].EqualTo("期間指定"))
                                Assert.That(frm.lblDate.Text, [Is].EqualTo(gFrmプリント範囲.txt日付From.Text & "-" & gFrmプリント範囲.txt日付To.Text))
                                ' F3, which the Next test uses to go back a level, is off at level
                                ' 1 and on at level 2; F12, which opens the Next dialog, is on.
                                Assert.That(frm.CntFP.mcntFPintF_FUNC(3), [Is].False)
                                Assert.That(frm.CntFP.mcntFPintF_FUNC(12), [Is].True)
                                ' Both store labels are empty at the first level, where no store
                                ' has been picked; level 2 fills them with the store picked.
                                Assert.That(frm.lblTenpo.Text & frm.lblTenpoCD.Text, [Is].Empty)
                                ' There are four rows, three stores and the total, and the total's
                                ' key cell at row 3 is the hidden one.
                                Assert.That(gdtbDisp.Rows.Count, [Is].EqualTo(4))
                                Assert.That(frm.MrsDisp.Rows(0).Cells(0).Value, [Is].EqualTo("0001"))
                                Assert.That(frm.MrsDisp.Rows(0).Cells(0).Visible, [Is].True)
                                Assert.That(frm.MrsDisp.Rows(3).Cells(0).Visible, [Is].False, "the total row's key")
                                ' F1 closes the analysis window, and the next step expects the
                                ' main window in front.
                                Key(frm, Keys.F1)
                            End Sub
        Run(AddressOf Main,
            Sub() Key(Top(), Keys.F5),
            chk,
            Sub()
                Assert.That(Top(), [Is].InstanceOf(GetType(FrmH2507MTB)))
                Key(Top(), Keys.F5)
            End Sub,
            chk,
            Sub() Key(Top(), Keys.F1))
    End Sub

    <Test>
    Public Sub NextAnalysis_F12PicksNextLevel_F3GoesBack_EmptyResultPicksNothing()
        ' F5 opens level 1 and F12 opens the Next dialog over it; each step below checks the
        ' window that the step before left in front.
        Run(AddressOf Main,
            Sub() Key(Top(), Keys.F5),
            Sub() Key(Top(), Keys.F12),
            Sub()
                Dim frm As FrmH2507MTB_Next = CType(Top(), FrmH2507MTB_Next)
                ' Buttons from 21 on list the modes already used, one for each level, so at level
                ' 1 only 21 shows, labelled with the first level's 店舗.
                Assert.That(frm.btn(21).Visible And frm.btn(21).Text = "店舗", [Is].True, "used")
                Assert.That(frm.btn(22).Visible, [Is].False)
                ' Entry 1, the mode in use at level 1, is hidden, and so is entry 10, a mode the
                ' settings hide; F6 picks entry 2, 部門.
                Assert.That(frm.btn(1).Visible, [Is].False, "a used mode")
                Assert.That(frm.btn(10).Visible, [Is].False, "a hidden mode")
                Assert.That(frm.btn(2).Text, [Is].EqualTo("F 6    部門"))
                Key(frm, Keys.F6)
            End Sub,
            Sub()
                Dim frm As FrmH2507MTB_Disp = CType(Top(), FrmH2507MTB_Disp)
                ' The pick moved to level 2, and the labels show the store of the current row,
                ' 0001 本店; no row had been chosen, so that was row 0.
                Assert.That(gintBunseki_Line, [Is].EqualTo(2))
                Assert.That(frm.CntHP.mcntHP_NAME(0), [Is].EqualTo("部門売上在庫詳細分析"))
                Assert.That({frm.lblTenpo.Text, frm.lblTenpoCD.Text, frm.lblTenpoNm.Text, frm.lblDbnri.Text}, [Is].EqualTo({"店舗", "0001", "本店", ""}))
                Assert.That(frm.CntFP.mcntFPintF_FUNC(3), [Is].True)
                Assert.That(gdtbDisp.Rows.Cast(Of DataRow).Select(Function(r) r("NAME")), [Is].EqualTo({"食品", "日用品", "衣料", "合計"}))
                Assert.That(gdtbDisp.Rows(0)("KOSU"), [Is].EqualTo(3100))
                Key(frm, Keys.F3)
            End Sub,
            Sub()
                Dim frm As FrmH2507MTB_Disp = CType(Top(), FrmH2507MTB_Disp)
                Assert.That(gintBunseki_Line, [Is].EqualTo(1))
                Assert.That(frm.CntHP.mcntHP_NAME(0), [Is].EqualTo("店舗売上在庫詳細分析"))
                Assert.That(gdtbDisp.Rows(0)("KEY"), [Is].EqualTo("0001"))
                ' Row 1 is store 0002; making it current before F12 makes its key the one the next
                ' pick works on.
                Grid(frm).CurrentCell = Grid(frm).Rows(1).Cells(0)
                Key(frm, Keys.F12)
            End Sub,
            Sub() Key(Top(), Keys.F6),
            Sub()
                ' 部門 under store 0002 is empty: a pick from F12 there leaves the form as it is.
                Assert.That(gdtbDisp.Rows.Count, [Is].EqualTo(0))
                Key(Top(), Keys.F12)
            End Sub,
            Sub() Key(Top(), Keys.F7),
            Sub()
                Assert.That(Top(), [Is].InstanceOf(GetType(FrmH2507MTB_Disp)))
                Assert.That(gintBunseki_Line, [Is].EqualTo(2))
                ' F1 here, then again on the main window, ends Main, which Run needs before it
                ' checks that every step ran.
                Key(Top(), Keys.F1)
            End Sub,
            Sub() Key(Top(), Keys.F1))
    End Sub

    <Test>
    Public Sub DoubleClick_OnTotalRowPicksAll_OnRowPicksItsKey()
        ' A double-click on the total row, row 3, opens the Next dialog just as F12 does, but
        ' picks ALL instead of a store key.
        Run(AddressOf Main,
            Sub() Key(Top(), Keys.F5),
            Sub() Mouse(Grid(CType(Top(), FrmH2507MTB_Disp)), "OnCellMouseDoubleClick", 1, 3),
            Sub() Key(Top(), Keys.F6),
            Sub()
                Dim frm As FrmH2507MTB_Disp = CType(Top(), FrmH2507MTB_Disp)
                ' After the total-row pick, BUNSEKI(1) holds the key ALL with intALL 0, while the
                ' row pick further down leaves BUNSEKI(2).intALL at 1.
                Assert.That(BUNSEKI(1).strKey, [Is].EqualTo("ALL"))
                Assert.That(BUNSEKI(1).intALL, [Is].EqualTo(0))
                Assert.That({frm.lblTenpoCD.Text, frm.lblTenpoNm.Text}, [Is].EqualTo({"ALL", ""}))
                Assert.That(gdtbDisp.Rows(0)("KOSU"), [Is].EqualTo(9120), "the rows of ALL")
                ' Row 1 of the department level is 日用品, code 02, as the labels checked after F7
                ' show.
                Mouse(Grid(frm), "OnCellMouseDoubleClick", 1, 1)
            End Sub,
            Sub()
                Dim frm As FrmH2507MTB_Next = CType(Top(), FrmH2507MTB_Next)
                ' The Next dialog now lists both used modes, 店舗 and 部門, and hides entry 2, 部門,
                ' since level 2 used it; F7 then picks 大分類.
                Assert.That({frm.btn(21).Text, frm.btn(22).Text}, [Is].EqualTo({"店舗", "部門"}))
                Assert.That(frm.btn(2).Visible, [Is].False)
                Key(frm, Keys.F7)
            End Sub,
            Sub()
                Dim frm As FrmH2507MTB_Disp = CType(Top(), FrmH2507MTB_Disp)
                Assert.That(frm.CntHP.mcntHP_NAME(0), [Is].EqualTo("大分類売上在庫詳細分析"))
                Assert.That({frm.lblDbnri.Text, frm.lblDbnriCD.Text, frm.lblDbnriNm.Text}, [Is].EqualTo({"部門", "02", "日用品"}))
                Assert.That(BUNSEKI(2).intALL, [Is].EqualTo(1))
                Key(frm, Keys.F1)
            End Sub,
            Sub() Key(Top(), Keys.F1))
    End Sub

    <Test>
    Public Sub NextKeys_PickVisibleUnusedModes_F1GoesBack()
        ' The same gfrmNext instance is shown three times straight from the test, and gintOutSyori
        ' is read after each ShowDialog returns.
        Init()
        gintBunseki_Line = 1
        ' Mode 1 is marked as used at level 1 and entry 16 is made visible, so the keys below meet
        ' a used entry, a hidden one and pickable ones.
        BUNSEKI(1).intMode = 1
        gModeData(16).blnVisible = True
        Run(Sub() gfrmNext.ShowDialog(),
            Sub()
                Key(gfrmNext, Keys.F5)
                ' Shift is sent as a key down and held until KeyUp, so the F6 between them arrives
                ' shifted.
                Key(gfrmNext, Keys.ShiftKey)
                Key(gfrmNext, Keys.F6)
                KeyUp(gfrmNext, Keys.ShiftKey)
                ' Neither F5 nor Shift+F6 closed the dialog; F11, sent unshifted after KeyUp, then
                ' picks entry 7.
                Assert.That(gfrmNext.Visible, [Is].True, "a used and a hidden mode are not picked")
                Key(gfrmNext, Keys.F11)
            End Sub)
        Assert.That(gfrmNext.gintOutSyori, [Is].EqualTo(7))
        Run(Sub() gfrmNext.ShowDialog(),
            Sub()
                Key(gfrmNext, Keys.ShiftKey)
                ' Shift+F12 reaches entry 16, the one made visible above.
                Key(gfrmNext, Keys.F12)
            End Sub)
        Assert.That(gfrmNext.gintOutSyori, [Is].EqualTo(16))
        ' F1 leaves with no pick, which gintOutSyori reports as 99.
        Run(Sub() gfrmNext.ShowDialog(), Sub() Key(gfrmNext, Keys.F1))
        Assert.That(gfrmNext.gintOutSyori, [Is].EqualTo(99))
    End Sub

    <Test>
    Public Sub Next_LabelsEveryVisibleEntry_15And16Too()
        Dim i As Integer

        Init()
        ' With no level in use and all sixteen entries visible, each button is labelled "F", the
        ' key number padded to two places, four spaces and the mode name: "F 4" for entry 8, and
        ' F10 to F12 for entries 14 to 16.
        gintBunseki_Line = 0
        For i = 1 To 16
            gModeData(i).blnVisible = True
        Next
        Run(Sub() gfrmNext.ShowDialog(),
            Sub()
                Assert.That({gfrmNext.btn(8).Text, gfrmNext.btn(14).Text, gfrmNext.btn(15).Text, gfrmNext.btn(16).Text},
                            [Is].EqualTo({"F 4    商品", "F10    客層", "F11    地区", "F12    年代"}))
                Key(gfrmNext, Keys.F1)
            End Sub)
    End Sub

End Class
