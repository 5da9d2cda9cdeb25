Option Strict Off
Option Explicit On

'-------------------------------------------------------------------------------
'   H2507MTB 売上在庫詳細分析: the program's globals and Sub Main
'-------------------------------------------------------------------------------
Module ModH2507MTB

    ''' <summary>
    ''' The six names are stored per entry of gudtラジオボックス項目Data, and the ini file sets each name
    ''' with a line such as gudtラジオボックス項目Data(1).mstrchkNm1=text.
    ''' </summary>
    Public Structure ラジオボックス項目Data
        ''' <summary>
        ''' "As String" at the end of the list applies to every name in it, so all six fields are
        ''' strings.
        ''' </summary>
        Public mstrchkNm1, mstrchkNm2, mstrchkNm3, mstrchkNm4, mstrchkNm5, mstrchkNm6 As String
    End Structure

    ''' <summary>
    ''' RptH2507MTB builds its column headings from entry 2 of gudt帳票ヘッダー項目Data, but takes the three
    ''' headings mstrHeaderNm28 to mstrHeaderNm30 from entry 1.
    ''' </summary>
    Public Structure 帳票ヘッダー項目Data
        Public mstrHeaderNm1, mstrHeaderNm2, mstrHeaderNm3, mstrHeaderNm4, mstrHeaderNm5, mstrHeaderNm6, mstrHeaderNm7, mstrHeaderNm8, mstrHeaderNm9, mstrHeaderNm10 As String
        Public mstrHeaderNm11, mstrHeaderNm12, mstrHeaderNm13, mstrHeaderNm14, mstrHeaderNm15, mstrHeaderNm16, mstrHeaderNm17, mstrHeaderNm18, mstrHeaderNm19, mstrHeaderNm20 As String
        Public mstrHeaderNm21, mstrHeaderNm22, mstrHeaderNm23, mstrHeaderNm24, mstrHeaderNm25, mstrHeaderNm26, mstrHeaderNm27, mstrHeaderNm28, mstrHeaderNm29, mstrHeaderNm30 As String
    End Structure

    ''' <summary>One entry of the mode master: the breakdown's code, its name, and whether it is offered.</summary>
    Public Structure ModeData
        ''' <summary>
        ''' The code is an index into gstrModeName(0 to 97), so a mode of 98 or more makes
        ''' subH2507MTB_Init throw.
        ''' </summary>
        Public intMode As Integer
        Public strName As String
        ''' <summary>
        ''' subBunseki scans gModeData from 16 down to 1, so the lowest-indexed visible entry
        ''' becomes the starting mode.
        ''' </summary>
        Public blnVisible As Boolean
    End Structure

    ''' <summary>One level of the drill-down: the condition labels, and the mode and key picked there.</summary>
    Public Structure 分析Data
        Public strTitle As String
        Public strText As String
        Public strName As String
        Public intMode As Integer
        ''' <summary>
        ''' When this is 0, the pick is the total row, and subJyoken_Set leaves its name blank.
        ''' </summary>
        Public intALL As Integer
        ''' <summary>
        ''' fncDisp_Data joins each level's "intMode:strKey" into the PATH that the next level's
        ''' rows must match.
        ''' </summary>
        Public strKey As String
        Public strKeyNM As String
    End Structure

    ''' <summary>
    ''' This is the base name of both the ini file and the data CSV, and the main window's header
    ''' shows it.
    ''' </summary>
    Public gstrPGMID As String = "H2507MTB"

    '設定ファイル(H2507MTB.ini)の値
    Public gintIni店舗 As Integer
    Public gintIni端末 As Integer
    Public glngIni担当者 As Long
    Public gstrIniCSV_WRITE_PATH As String
    Public gintIniCSV_WRITE_Last As Integer
    Public gstrIniCSV_WRITE_PATHLast As String
    Public gstrIniPDF_PATH As String
    Public gintRbnFlag2 As Integer
    Public gintMaxModData As Integer
    Public gudtラジオボックス項目Data(2) As ラジオボックス項目Data
    Public gudt帳票ヘッダー項目Data(2) As 帳票ヘッダー項目Data
    Public gModeData(16) As ModeData

    'ファンクションキーの色
    Public gcolB即印字 As Color = Color.FromArgb(255, 255, 160)
    Public gcolF即印字 As Color = Color.Blue
    Public gcolBＰＤＦ As Color = Color.FromArgb(255, 200, 200)
    Public gcolFＰＤＦ As Color = Color.DarkRed
    Public gcolBＣＳＶ As Color = Color.FromArgb(200, 230, 255)
    Public gcolFＣＳＶ As Color = Color.DarkBlue

    ''' <summary>Indexed by intMode; 98 and 99 are the out codes of the Disp form, not modes.</summary>
    Public gstrModeName(97) As String
    ''' <summary>Indexed by level, 1 to gintBunseki_Line.</summary>
    Public BUNSEKI(16) As 分析Data
    Public gintINMode As Integer
    ''' <summary>
    ''' This is the current level, counted from 1, and BUNSEKI(1) to BUNSEKI(gintBunseki_Line - 1)
    ''' hold the picks made above it.
    ''' </summary>
    Public gintBunseki_Line As Integer
    Public gintSortMode As Integer
    Public gintPrintType As Integer
    Public gdtbDisp As DataTable

    Public gobjCommDB As clsCommDB.clsCommDB
    Public gfrmNext As FrmH2507MTB_Next
    ''' <summary>
    ''' RptH2507MTB reads the report's date range from this form's text boxes.
    ''' </summary>
    Public gFrmプリント範囲 As FrmH2507MTB

    ''' <summary>Every analysis row of H2507MTB_DATA.csv, of all modes and paths.</summary>
    Public gdtbData As DataTable

    ''' <summary>
    ''' Init must finish first, because it creates the main form and fills the globals that the
    ''' forms read.
    ''' </summary>
    Public Sub Main()
        subH2507MTB_Init()
        Application.Run(gFrmプリント範囲)
    End Sub

    '-------------------------------------------------------------------------------
    '   初期処理: settings, data, and the objects that the forms share
    '-------------------------------------------------------------------------------
    Public Sub subH2507MTB_Init()
        ' The ini file and the CSV are found beside the assembly, whatever the current directory
        ' is.
        Dim strDir As String = IO.Path.GetDirectoryName(GetType(ModH2507MTB).Assembly.Location)
        Dim strLines() As String
        Dim i As Integer

        subIni_Read(IO.Path.Combine(strDir, gstrPGMID & ".ini"))
        ' This maps each code to its name. For example, gModeData(3).intMode=20 with strName=X
        ' sets gstrModeName(20)=X, and a later entry with the same code overwrites it.
        For i = 1 To 16
            gstrModeName(gModeData(i).intMode) = gModeData(i).strName
        Next

        ' The data file's first line names the columns; MODE, ORDER and TOTAL are whole numbers,
        ' the figures decimals, so that the sorts are numeric.
        strLines = IO.File.ReadAllLines(IO.Path.Combine(strDir, gstrPGMID & "_DATA.csv"))
        gdtbData = New DataTable
        ' Rows.Add fills the columns by position, so every data line must list its fields in the
        ' header's order, and no field may contain a comma.
        For Each strCol As String In strLines(0).Split(","c)
            Select Case strCol
                Case "PATH", "KEY", "NAME"
                    gdtbData.Columns.Add(strCol, GetType(String))
                Case "MODE", "ORDER", "TOTAL"
                    gdtbData.Columns.Add(strCol, GetType(Integer))
                Case Else
                    gdtbData.Columns.Add(strCol, GetType(Decimal))
            End Select
        Next
        For i = 1 To strLines.Length - 1
            gdtbData.Rows.Add(strLines(i).Split(","c))
        Next

        gobjCommDB = New clsCommDB.clsCommDB
        gfrmNext = New FrmH2507MTB_Next
        gFrmプリント範囲 = New FrmH2507MTB
    End Sub

    '-------------------------------------------------------------------------------
    '   設定ファイル読込: each line "global=value" or "global(index).field=value"
    '-------------------------------------------------------------------------------
    Private Sub subIni_Read(ByVal strFile As String)
        Dim mch As System.Text.RegularExpressions.Match
        Dim fld As Reflection.FieldInfo
        Dim fldItem As Reflection.FieldInfo
        Dim arr As Array
        Dim objItem As ValueType

        For Each strLine As String In IO.File.ReadAllLines(strFile)
            ' Group 1 is the global, groups 2 and 3 are the optional index and field, and group 4
            ' is the rest of the line. For example, "gModeData(3).strName=X" gives gModeData, 3,
            ' strName and X. Lines that don't match are skipped.
            mch = System.Text.RegularExpressions.Regex.Match(strLine, "^(\w+)(?:\((\d+)\)\.(\w+))?=(.*)$")
            If mch.Success Then
                fld = GetType(ModH2507MTB).GetField(mch.Groups(1).Value)
                If mch.Groups(2).Success Then
                    arr = fld.GetValue(Nothing)
                    ' The element is a structure, so GetValue returns a boxed copy. The field is
                    ' set on that box, and arr.SetValue then writes the box back, because without
                    ' it the change would be lost.
                    objItem = arr.GetValue(CInt(mch.Groups(2).Value))
                    fldItem = objItem.GetType().GetField(mch.Groups(3).Value)
                    ' ChangeType turns the text into the field's type, so a Boolean needs True or
                    ' False, and text that doesn't parse throws.
                    fldItem.SetValue(objItem, Convert.ChangeType(mch.Groups(4).Value, fldItem.FieldType))
                    arr.SetValue(objItem, CInt(mch.Groups(2).Value))
                Else
                    fld.SetValue(Nothing, Convert.ChangeType(mch.Groups(4).Value, fld.FieldType))
                End If
            End If
        Next
    End Sub

End Module
