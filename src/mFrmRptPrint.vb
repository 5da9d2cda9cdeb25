Option Strict Off
Option Explicit On

Imports GrapeCity.ActiveReports.Export.Pdf.Section

''' <summary>
''' Output of the report of gdtbDisp by gintPrintType: 1 shows it in the viewer until the user
''' closes the window, 2 prints it on the default printer, 3 writes it as PDF to
''' gobjCommDB.mstrCSV_Write_File_Name. 2 and 3 close by themselves.
''' </summary>
Public Class mFrmRptPrint
    Inherits System.Windows.Forms.Form

    Friend WithEvents Viewer1 As New GrapeCity.ActiveReports.Viewer.Win.Viewer

    Public Sub New()
        Me.ClientSize = New System.Drawing.Size(1003, 688)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "売上詳細分析表"
        Viewer1.Dock = DockStyle.Fill
        Me.Controls.Add(Viewer1)
    End Sub

    Private Sub mFrmRptPrint_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Dim rpt As New RptH2507MTB

        rpt.DataSource = gdtbDisp
        rpt.Run()

        Select Case gintPrintType
            Case 1
                Viewer1.LoadDocument(rpt.Document)
            Case 2
                rpt.Document.Print()
                Me.Close()
            Case 3
                Call New PdfExport().Export(rpt.Document, gobjCommDB.mstrCSV_Write_File_Name)
                Me.Close()
        End Select
    End Sub

End Class
