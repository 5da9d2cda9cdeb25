' Presents up to sixteen output modes from gModeData as buttons and stores the user's pick in
' gintOutSyori before closing. Load gathers the designer buttons into btn by index. Shown then
' sets their captions and visibility from gModeData, moves the modes listed in BUNSEKI onto slots
' 21 and up, and hides the originals. Mouse clicks and function keys both set gintOutSyori and
' then Close. Key selection checks a button's Visible flag, so anything hidden in Shown cannot be
' picked from the keyboard.
Option Strict Off
Option Explicit On

Public Class FrmH2507MTB_Next
    ''' <summary>
    ''' Result for the caller: 99 means exit, and any other value is the intMode of the chosen
    ''' gModeData entry. The form writes it only when a choice is made, so closing by other means
    ''' leaves the prior value.
    ''' </summary>
    Public gintOutSyori As Integer       '出力処理対象（店舗・・・部門）
    ''' <summary>
    ''' Slot 0 is the exit button, slots 1-16 match gModeData(1)-(16), and slots 21-26 hold the
    ''' BUNSEKI buttons. Slots 17-20 and 27-30 stay Nothing.
    ''' </summary>
    Public btn(30) As Button
    ''' <summary>
    ''' True while Shift is held. KeyDown uses it to switch F4-F12 to entries 8-16.
    ''' </summary>
    Private blnShift As Boolean = False

    ''' <summary>
    ''' Fills btn so that Shown and KeyDown can reach buttons by number. It must run before Shown,
    ''' which indexes btn directly.
    ''' </summary>
    Private Sub FrmH2507MTB_Next_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        btn(0) = Btn00
        btn(1) = Btn01
        btn(2) = Btn02
        btn(3) = Btn03
        btn(4) = Btn04
        btn(5) = Btn05
        btn(6) = Btn06
        btn(7) = Btn07
        btn(8) = Btn08
        btn(9) = Btn09
        btn(10) = Btn10
        btn(11) = Btn11
        btn(12) = Btn12
        btn(13) = Btn13
        btn(14) = Btn14
        btn(15) = Btn15
        btn(16) = btn16
        btn(21) = btn91
        btn(22) = btn92
        btn(23) = btn93
        btn(24) = btn94
        btn(25) = btn95
        btn(26) = btn96

    End Sub
    Private Sub FrmH2507MTB_Next_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Dim i As Integer
        Dim selectflg As Integer

        ' BUNSEKI slots start hidden, and only the first gintBunseki_Line of them are shown below.
        For i = 21 To 26
            btn(i).Visible = False
        Next

        '一覧設定
        For i = 1 To 16
            ' An entry with blnVisible False is hidden, which also disables its function key in
            ' KeyDown.
            If gModeData(i).blnVisible = True Then
                ' The label shows the function key for the entry. Entries 1-7 map to F5-F11 and
                ' entries 8-16 to Shift+F4-F12. For example, i=3 gives "F 7" and i=10 gives "F 6".
                ' Single-digit keys get a space so names line up with F10/F11.
                Select Case i
                    Case 1 To 5
                        btn(i).Text = "F " & Format(i + 4, "0") & "    " & gModeData(i).strName
                    Case 6 To 7
                        btn(i).Text = "F" & Format(i + 4, "0") & "    " & gModeData(i).strName
                    Case 8 To 13
                        btn(i).Text = "F " & Format(i - 4, "0") & "    " & gModeData(i).strName
                    Case 14 To 16
                        btn(i).Text = "F" & Format(i - 4, "0") & "    " & gModeData(i).strName
                End Select

                btn(i).Visible = True
            Else
                btn(i).Visible = False
            End If
        Next

        ' BUNSEKI line i shows under btn(i+20). The matching mode's name is copied there and its
        ' own button is hidden so it is not offered twice. For example, if BUNSEKI(1).intMode
        ' equals gModeData(3).intMode, btn(21) gets entry 3's name, and btn(3) is hidden, which
        ' also disables F7.
        For i = 1 To gintBunseki_Line
            btn(i + 20).Visible = True

            For selectflg = 1 To 16
                ' The search stops at the first entry with the same intMode and ignores
                ' blnVisible. With no match, the slot stays visible with its designer caption.
                If BUNSEKI(i).intMode = gModeData(selectflg).intMode Then
                    btn(i + 20).Text = gModeData(selectflg).strName
                    btn(selectflg).Visible = False
                    Exit For
                End If
            Next
        Next

        ' Clears any Shift state left from earlier, so the first function key is read unshifted.
        blnShift = False
    End Sub

    ''' <summary>
    ''' Exit button, which returns the same 99 that F1 gives in KeyDown.
    ''' </summary>
    Private Sub Btn00_MouseClick(sender As Object, e As MouseEventArgs) Handles Btn00.MouseClick
        gintOutSyori = 99       '終了
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each numbered button returns its entry's intMode, not its index, so the caller gets the same
    ''' value whether the entry was picked by mouse or by key.
    ''' </summary>
    Private Sub Btn01_MouseClick(sender As Object, e As MouseEventArgs) Handles Btn01.MouseClick
        gintOutSyori = gModeData(1).intMode  '店舗
        Me.Close()
    End Sub

    Private Sub Btn02_MouseClick(sender As Object, e As MouseEventArgs) Handles Btn02.MouseClick
        gintOutSyori = gModeData(2).intMode  '部門
        Me.Close()
    End Sub

    Private Sub Btn03_MouseClick(sender As Object, e As MouseEventArgs) Handles Btn03.MouseClick
        gintOutSyori = gModeData(3).intMode
        Me.Close()
    End Sub

    Private Sub Btn04_MouseClick(sender As Object, e As MouseEventArgs) Handles Btn04.MouseClick
        gintOutSyori = gModeData(4).intMode
        Me.Close()
    End Sub

    Private Sub Btn05_MouseClick(sender As Object, e As MouseEventArgs) Handles Btn05.MouseClick
        gintOutSyori = gModeData(5).intMode
        Me.Close()
    End Sub

    Private Sub Btn06_MouseClick(sender As Object, e As MouseEventArgs) Handles Btn06.MouseClick
        gintOutSyori = gModeData(6).intMode
        Me.Close()
    End Sub

    Private Sub Btn07_MouseClick(sender As Object, e As MouseEventArgs) Handles Btn07.MouseClick
        gintOutSyori = gModeData(7).intMode
        Me.Close()
    End Sub

    Private Sub Btn08_MouseClick(sender As Object, e As MouseEventArgs) Handles Btn08.MouseClick
        gintOutSyori = gModeData(8).intMode
        Me.Close()
    End Sub

    Private Sub Btn09_MouseClick(sender As Object, e As MouseEventArgs) Handles Btn09.MouseClick
        gintOutSyori = gModeData(9).intMode
        Me.Close()
    End Sub

    Private Sub Btn10_MouseClick(sender As Object, e As MouseEventArgs) Handles Btn10.MouseClick
        gintOutSyori = gModeData(10).intMode
        Me.Close()
    End Sub

    Private Sub Btn11_MouseClick(sender As Object, e As MouseEventArgs) Handles Btn11.MouseClick
        gintOutSyori = gModeData(11).intMode
        Me.Close()
    End Sub

    Private Sub Btn12_MouseClick(sender As Object, e As MouseEventArgs) Handles Btn12.MouseClick
        gintOutSyori = gModeData(12).intMode
        Me.Close()
    End Sub

    Private Sub Btn13_MouseClick(sender As Object, e As MouseEventArgs) Handles Btn13.MouseClick
        gintOutSyori = gModeData(13).intMode
        Me.Close()
    End Sub

    Private Sub Btn14_MouseClick(sender As Object, e As MouseEventArgs) Handles Btn14.MouseClick
        gintOutSyori = gModeData(14).intMode
        Me.Close()
    End Sub

    Private Sub Btn15_MouseClick(sender As Object, e As MouseEventArgs) Handles Btn15.MouseClick
        gintOutSyori = gModeData(15).intMode
        Me.Close()
    End Sub

    Private Sub Btn16_MouseClick(sender As Object, e As MouseEventArgs) Handles btn16.MouseClick
        gintOutSyori = gModeData(16).intMode
        Me.Close()
    End Sub

    ''' <summary>
    ''' Maps function keys to entries using the layout shown on the captions. Unshifted, F1 exits
    ''' and F5-F11 pick entries 1-7; shifted, F4-F12 pick entries 8-16. A key acts only if its
    ''' button is Visible.
    ''' </summary>
    Private Sub FrmH2507MTB_Next_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Shift arrives as its own KeyDown, so the flag is set here and cleared in KeyUp, and any
        ' F key pressed during the same hold sees it.
        If e.KeyCode = Keys.ShiftKey Then blnShift = True

        ' While Shift is held, F1 has no case, so exit needs the unshifted key.
        If blnShift = True Then
            Select Case e.KeyCode
                Case Keys.F4
                    If btn(8).Visible = True Then
                        gintOutSyori = gModeData(8).intMode  '種別
                        Me.Close()
                    End If
                Case Keys.F5
                    If btn(9).Visible = True Then
                        gintOutSyori = gModeData(9).intMode  '種別
                        Me.Close()
                    End If
                Case Keys.F6
                    If btn(10).Visible = True Then
                        gintOutSyori = gModeData(10).intMode  '種別
                        Me.Close()
                    End If
                Case Keys.F7
                    If btn(11).Visible = True Then
                        gintOutSyori = gModeData(11).intMode  '種別
                        Me.Close()
                    End If
                Case Keys.F8
                    If btn(12).Visible = True Then
                        gintOutSyori = gModeData(12).intMode  '種別
                        Me.Close()
                    End If
                Case Keys.F9
                    If btn(13).Visible = True Then
                        gintOutSyori = gModeData(13).intMode  '種別
                        Me.Close()
                    End If
                Case Keys.F10
                    If btn(14).Visible = True Then
                        gintOutSyori = gModeData(14).intMode  '種別
                        Me.Close()
                    End If
                Case Keys.F11
                    If btn(15).Visible = True Then
                        gintOutSyori = gModeData(15).intMode  '種別
                        Me.Close()
                    End If
                Case Keys.F12
                    If btn(16).Visible = True Then
                        gintOutSyori = gModeData(16).intMode  '種別
                        Me.Close()
                    End If
            End Select
        Else
            ' Unshifted F4 and F12 have no case and do nothing. For example, F8 alone picks entry
            ' 4, while Shift+F8 picks entry 12.
            Select Case e.KeyCode
                Case Keys.F1
                    gintOutSyori = 99       '終了
                    Me.Close()
                Case Keys.F5
                    If btn(1).Visible = True Then
                        gintOutSyori = gModeData(1).intMode  '種別
                        Me.Close()
                    End If
                Case Keys.F6
                    If btn(2).Visible = True Then
                        gintOutSyori = gModeData(2).intMode  '種別
                        Me.Close()
                    End If
                Case Keys.F7
                    If btn(3).Visible = True Then
                        gintOutSyori = gModeData(3).intMode  '種別
                        Me.Close()
                    End If
                Case Keys.F8
                    If btn(4).Visible = True Then
                        gintOutSyori = gModeData(4).intMode  '種別
                        Me.Close()
                    End If
                Case Keys.F9
                    If btn(5).Visible = True Then
                        gintOutSyori = gModeData(5).intMode  '種別
                        Me.Close()
                    End If
                Case Keys.F10
                    If btn(6).Visible = True Then
                        gintOutSyori = gModeData(6).intMode  '種別
                        Me.Close()
                    End If
                Case Keys.F11
                    If btn(7).Visible = True Then
                        gintOutSyori = gModeData(7).intMode  '種別
                        Me.Close()
                    End If

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Releasing Shift returns KeyDown to the unshifted key map.
    ''' </summary>
    Private Sub FrmH2507MTB_Next_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.ShiftKey Then blnShift = False

    End Sub
End Class
