'-------------------------------------------------------------------------------
'   Stand-in for cntHaedPanel.cntHeadPanel, the company's header panel control,
'   which can't be had: a title (slot 0) and eight small slots (1 to 8) in pairs.
'-------------------------------------------------------------------------------
Namespace cntHaedPanel

    Public Class cntHeadPanel
        Inherits UserControl

        Public mcntHP_NAME(8) As String

        Private lbl(8) As Label

        Public Sub New()
            Dim i As Integer

            Me.BackColor = Color.FromArgb(128, 128, 255)
            For i = 0 To 8
                lbl(i) = New Label
                lbl(i).ForeColor = Color.White
                If i = 0 Then
                    lbl(i).Font = New Font("MS UI Gothic", 20.0!, FontStyle.Bold)
                    lbl(i).SetBounds(160, 12, 600, 50)
                    lbl(i).TextAlign = ContentAlignment.MiddleCenter
                Else
                    lbl(i).SetBounds(If(i Mod 2 = 1, 790, 870), 4 + ((i - 1) \ 2) * 18, If(i Mod 2 = 1, 80, 120), 16)
                    lbl(i).TextAlign = If(i Mod 2 = 1, ContentAlignment.MiddleRight, ContentAlignment.MiddleLeft)
                End If
                Me.Controls.Add(lbl(i))
            Next
            mcntHP_Init()
        End Sub

        Public Sub mcntHP_Init()
            Dim i As Integer

            For i = 0 To 8
                mcntHP_NAME(i) = ""
            Next
        End Sub

        Public Sub mcntHP_Disp()
            Dim i As Integer

            For i = 0 To 8
                lbl(i).Text = mcntHP_NAME(i)
            Next
        End Sub

    End Class

End Namespace
