Option Strict Off
Option Explicit On

Imports GrapeCity.ActiveReports.SectionReportModel

''' <summary>
''' 売上詳細分析表: A3 landscape, for its 29 columns. The page header holds the title, the conditions BUNSEKI(1 to 5),
''' the dates and the column headers as the CSV takes them; the detail, one row of gdtbDisp with
''' the fields and formats of Template1.
''' </summary>
Public Class RptH2507MTB
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        Dim strHead() As String
        Dim tpl As New Template1
        Dim sngScale As Single
        Dim sngX As Single = Margin
        Dim i As Integer

        Document.PageWidth = 1654
        Document.PageHeight = 1169
        PageHeader.Height = 110
        Detail.Height = 14

        subLabel(PageHeader.Controls, New Label, gstrModeName(gintINMode) & "売上詳細分析表", Margin, 0, 1000, 30, 16.0!)
        For i = 1 To 5
            subLabel(PageHeader.Controls, New Label, BUNSEKI(i).strTitle & " " & BUNSEKI(i).strText & " " & BUNSEKI(i).strName, Margin + (i - 1) * 220, 36, 216, 16, 8.0!)
        Next
        subLabel(PageHeader.Controls, New Label, "日付 " & gFrmプリント範囲.txt日付From.Text & " - " & gFrmプリント範囲.txt日付To.Text, Margin, 56, 400, 16, 8.0!)

        ' The headers stand in the order of the CSV's title line.
        With gudt帳票ヘッダー項目Data(2)
            strHead = {gstrModeName(gintINMode), gstrModeName(gintINMode) & "名称",
                       .mstrHeaderNm5, .mstrHeaderNm6, .mstrHeaderNm7, .mstrHeaderNm8, .mstrHeaderNm9, .mstrHeaderNm10,
                       .mstrHeaderNm11, .mstrHeaderNm12, .mstrHeaderNm13, .mstrHeaderNm14, .mstrHeaderNm15, .mstrHeaderNm16,
                       .mstrHeaderNm17, .mstrHeaderNm18, .mstrHeaderNm19, .mstrHeaderNm20, .mstrHeaderNm21, .mstrHeaderNm22,
                       .mstrHeaderNm23, gudt帳票ヘッダー項目Data(1).mstrHeaderNm28, gudt帳票ヘッダー項目Data(1).mstrHeaderNm29,
                       .mstrHeaderNm27, .mstrHeaderNm26, gudt帳票ヘッダー項目Data(1).mstrHeaderNm30,
                       .mstrHeaderNm28, .mstrHeaderNm25, .mstrHeaderNm29}
        End With

        ' The columns keep the widths of the grid, scaled to the page.
        sngScale = (Document.PageWidth - Margin * 2) / tpl.ColumnHeaders.Sum(Function(c) c.Width)
        For i = 0 To tpl.Cells.Count - 1
            Dim txt As New TextBox
            Dim sngWidth As Single = tpl.ColumnHeaders(i).Width * sngScale
            txt.DataField = tpl.Cells(i).DataField
            txt.OutputFormat = tpl.Cells(i).Style.Format
            subLabel(Detail.Controls, txt, "", sngX, 0, sngWidth - 2, Detail.Height, 6.0!)
            subLabel(PageHeader.Controls, New Label, strHead(i), sngX, 80, sngWidth - 2, 28, 6.0!)
            If txt.OutputFormat <> "" Then txt.Alignment = StringAlignment.Far
            sngX += sngWidth
        Next

    End Sub

    Private Sub subLabel(ByVal colControls As List(Of Label), ByVal lbl As Label, ByVal strText As String,
                         ByVal sngLeft As Single, ByVal sngTop As Single, ByVal sngWidth As Single, ByVal sngHeight As Single,
                         ByVal sngSize As Single)
        lbl.Text = strText
        lbl.Left = sngLeft
        lbl.Top = sngTop
        lbl.Width = sngWidth
        lbl.Height = sngHeight
        lbl.Font = New Font("MS UI Gothic", sngSize)
        colControls.Add(lbl)
    End Sub

End Class
