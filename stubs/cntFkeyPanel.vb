'-------------------------------------------------------------------------------
'   Stand-in for cntFkeyPanel.cntFkeyPanel, the company's F-key panel control,
'   which can't be had: a message line, twelve F-key buttons and a progress bar.
'   Index 0 of mcntFPintF_FUNC switches the panel as a whole.
'-------------------------------------------------------------------------------
Namespace cntFkeyPanel

    Public Class cntFkeyPanel
        Inherits UserControl

        Public mcntFPintF_FUNC(12) As Boolean
        Public mcntFPstrL_NAME(12) As String
        Public mcntFPstrB_NAME(12) As String
        Public mcntFPcolBColor(12) As Color
        Public mcntFPcolFColor(12) As Color
        Public mcntFPstrMsg As String
        Public mcntFPintPbar(1) As Integer

        Public Event cntFkey_Down(ByVal e As Integer)

        Private btnF(12) As Button
        Private lblMsg As New Label
        Private pbr As New ProgressBar

        Public Sub New()
            Dim i As Integer

            lblMsg.SetBounds(4, 2, 990, 20)
            lblMsg.Font = New Font("MS UI Gothic", 11.25!, FontStyle.Bold)
            Me.Controls.Add(lblMsg)
            For i = 1 To 12
                btnF(i) = New Button
                btnF(i).SetBounds(6 + (i - 1) * 81 + ((i - 1) \ 4) * 12, 24, 78, 50)
                btnF(i).TabStop = False
                btnF(i).Tag = i
                AddHandler btnF(i).Click, AddressOf btnF_Click
                Me.Controls.Add(btnF(i))
            Next
            pbr.SetBounds(4, 78, 990, 14)
            Me.Controls.Add(pbr)
            mcntFP_Init()
        End Sub

        Public Sub mcntFP_Init()
            Dim i As Integer

            For i = 0 To 12
                mcntFPintF_FUNC(i) = False
                mcntFPstrL_NAME(i) = ""
                mcntFPstrB_NAME(i) = ""
                mcntFPcolBColor(i) = SystemColors.Control
                mcntFPcolFColor(i) = SystemColors.ControlText
            Next
            mcntFPstrMsg = ""
            mcntFPintPbar(0) = 0
            mcntFPintPbar(1) = 0
        End Sub

        '-------------------------------------------------------------------------------
        '   表示: 1 the keys, 5 the message, 6 the progress bar
        '-------------------------------------------------------------------------------
        Public Sub cntsubFP_Disp(ByVal intDisp As Integer)
            Dim i As Integer

            Select Case intDisp
                Case 1
                    For i = 1 To 12
                        btnF(i).Text = mcntFPstrL_NAME(i) & vbCrLf & mcntFPstrB_NAME(i)
                        btnF(i).BackColor = mcntFPcolBColor(i)
                        btnF(i).ForeColor = mcntFPcolFColor(i)
                        btnF(i).Enabled = mcntFPintF_FUNC(0) And mcntFPintF_FUNC(i)
                    Next
                Case 5
                    lblMsg.Text = mcntFPstrMsg
                Case 6
                    pbr.Maximum = mcntFPintPbar(0)
                    pbr.Value = Math.Min(mcntFPintPbar(1), mcntFPintPbar(0))
            End Select
        End Sub

        Public Sub cntFkey_Down_Chk(ByVal intKey As Integer)
            If mcntFPintF_FUNC(0) And mcntFPintF_FUNC(intKey) Then
                RaiseEvent cntFkey_Down(intKey)
            End If
        End Sub

        Private Sub btnF_Click(sender As Object, e As EventArgs)
            cntFkey_Down_Chk(CInt(CType(sender, Button).Tag))
        End Sub

    End Class

End Namespace
