'-------------------------------------------------------------------------------
'   Stand-in for GrapeCity.ActiveReports, the reporting engine (a renderer), which
'   can't be had: a plain section report of a page header and a detail section
'   of labels and text boxes, laid out on pages by Run; a viewer that shows the
'   pages, printing through System.Drawing.Printing and a PDF export through
'   PDFsharp, both of an image of each page. Units: 1/100 inch.
'-------------------------------------------------------------------------------
Imports System.Drawing.Printing
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.SectionReportModel

Namespace GrapeCity.ActiveReports.SectionReportModel

    Public Class Label
        Public Property Text As String = ""
        Public Property Left As Single
        Public Property Top As Single
        Public Property Width As Single
        Public Property Height As Single
        Public Property Font As Font = New Font("MS UI Gothic", 9.0!)
        Public Property Alignment As StringAlignment = StringAlignment.Near
    End Class

    ''' <summary>Shows DataField of the current row in OutputFormat, or Text when it has no DataField.</summary>
    Public Class TextBox
        Inherits Label
        Public Property DataField As String = ""
        Public Property OutputFormat As String = ""
    End Class

    Public Class Section
        Public Property Height As Single
        Public ReadOnly Property Controls As New List(Of Label)
    End Class

End Namespace

Namespace GrapeCity.ActiveReports.Document.Section

    Public Class Page
        Friend ReadOnly Items As New List(Of KeyValuePair(Of Label, String))
        Friend ReadOnly Offsets As New List(Of Single)

        ''' <summary>Draws the page on a surface of 1/100 inch units.</summary>
        Public Sub Draw(ByVal g As Graphics)
            Dim i As Integer
            Dim fmt As New StringFormat

            For i = 0 To Items.Count - 1
                With Items(i).Key
                    fmt.Alignment = .Alignment
                    fmt.FormatFlags = If(TypeOf Items(i).Key Is TextBox, StringFormatFlags.NoWrap, 0)
                    Using fnt As New Font(.Font.FontFamily, .Font.SizeInPoints * 100.0! / 72.0!, .Font.Style, GraphicsUnit.World)
                        g.DrawString(Items(i).Value, fnt, Brushes.Black, New RectangleF(.Left, .Top + Offsets(i), .Width, .Height), fmt)
                    End Using
                End With
            Next
        End Sub

        Public Function ToBitmap(ByVal intDpi As Integer, ByVal sngWidth As Single, ByVal sngHeight As Single) As Bitmap
            Dim bmp As New Bitmap(CInt(sngWidth * intDpi / 100), CInt(sngHeight * intDpi / 100))

            bmp.SetResolution(intDpi, intDpi)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                g.ScaleTransform(intDpi / 100.0!, intDpi / 100.0!)
                Draw(g)
            End Using
            Return bmp
        End Function
    End Class

End Namespace

Namespace GrapeCity.ActiveReports.Document

    Public Class SectionDocument
        Public ReadOnly Property Pages As New List(Of Section.Page)
        Public Property PageWidth As Single
        Public Property PageHeight As Single

        ''' <summary>Prints an image of every page, at 200 dpi, on the default printer.</summary>
        Public Sub Print()
            Dim intPage As Integer = 0

            Using pd As New PrintDocument
                pd.DefaultPageSettings.Landscape = PageWidth > PageHeight
                AddHandler pd.PrintPage, Sub(sender As Object, e As PrintPageEventArgs)
                                             Dim sngScale As Single = Math.Min(e.PageBounds.Width / PageWidth, e.PageBounds.Height / PageHeight)
                                             e.Graphics.DrawImage(Pages(intPage).ToBitmap(200, PageWidth, PageHeight), 0, 0, PageWidth * sngScale, PageHeight * sngScale)
                                             intPage += 1
                                             e.HasMorePages = intPage < Pages.Count
                                         End Sub
                pd.Print()
            End Using
        End Sub
    End Class

End Namespace

Namespace GrapeCity.ActiveReports

    Public Class SectionReport
        Public ReadOnly Property PageHeader As New Section
        Public ReadOnly Property Detail As New Section
        Public ReadOnly Property Document As New SectionDocument
        Public Property DataSource As Object
        Public Property Margin As Single = 20

        ''' <summary>Lays the pages out: the page header on each page, a detail section per data row.</summary>
        Public Sub Run()
            Dim pg As Document.Section.Page = Nothing
            Dim sngY As Single

            Document.Pages.Clear()
            ' Only a DataTable works as DataSource in this stub, and any other source fails this
            ' cast, unlike ActiveReports, which also binds other sources such as a DataSet or a
            ' DataView.
            For Each drw As DataRow In CType(DataSource, DataTable).Rows
                If pg Is Nothing OrElse sngY + Detail.Height > Document.PageHeight - Margin Then
                    pg = New Document.Section.Page
                    Document.Pages.Add(pg)
                    For Each ctl As Label In PageHeader.Controls
                        pg.Items.Add(New KeyValuePair(Of Label, String)(ctl, ctl.Text))
                        pg.Offsets.Add(Margin)
                    Next
                    sngY = Margin + PageHeader.Height
                End If
                For Each ctl As Label In Detail.Controls
                    Dim txt As TextBox = TryCast(ctl, TextBox)
                    If txt IsNot Nothing AndAlso txt.DataField <> "" Then
                        pg.Items.Add(New KeyValuePair(Of Label, String)(ctl, Format(drw.Item(txt.DataField), txt.OutputFormat)))
                    Else
                        pg.Items.Add(New KeyValuePair(Of Label, String)(ctl, ctl.Text))
                    End If
                    pg.Offsets.Add(sngY)
                Next
                sngY += Detail.Height
            Next
        End Sub
    End Class

End Namespace

Namespace GrapeCity.ActiveReports.Viewer.Win

    ''' <summary>Shows the pages of a document one under the other.</summary>
    Public Class Viewer
        Inherits Panel

        Public Sub New()
            Me.AutoScroll = True
            Me.BackColor = Color.Gray
        End Sub

        Public Sub LoadDocument(ByVal doc As SectionDocument)
            Dim intY As Integer = 10

            Me.Controls.Clear()
            For Each pg As Document.Section.Page In doc.Pages
                Dim pic As New PictureBox
                pic.Image = pg.ToBitmap(96, doc.PageWidth, doc.PageHeight)
                pic.SetBounds(10, intY, pic.Image.Width, pic.Image.Height)
                Me.Controls.Add(pic)
                intY += pic.Height + 10
            Next
        End Sub
    End Class

End Namespace

Namespace GrapeCity.ActiveReports.Export.Pdf.Section

    ''' <summary>Writes an image of each page, at 150 dpi, as a page of a PDF file.</summary>
    Public Class PdfExport
        ''' <summary>
        ''' The PDF from this stub holds only page pictures, so its text can't be selected or
        ''' searched, unlike the PdfExport of ActiveReports, which writes text and shapes as PDF
        ''' content.
        ''' </summary>
        Public Sub Export(ByVal doc As SectionDocument, ByVal strFile As String)
            Using pdf As New PdfSharp.Pdf.PdfDocument
                For Each pg As Document.Section.Page In doc.Pages
                    Dim pdfPage As PdfSharp.Pdf.PdfPage = pdf.AddPage()
                    pdfPage.Width = PdfSharp.Drawing.XUnit.FromInch(doc.PageWidth / 100)
                    pdfPage.Height = PdfSharp.Drawing.XUnit.FromInch(doc.PageHeight / 100)
                    Using ms As New MemoryStream
                        pg.ToBitmap(150, doc.PageWidth, doc.PageHeight).Save(ms, Imaging.ImageFormat.Png)
                        ms.Position = 0
                        Using gfx As PdfSharp.Drawing.XGraphics = PdfSharp.Drawing.XGraphics.FromPdfPage(pdfPage)
                            gfx.DrawImage(PdfSharp.Drawing.XImage.FromStream(ms), 0, 0, pdfPage.Width.Point, pdfPage.Height.Point)
                        End Using
                    End Using
                Next
                pdf.Save(strFile)
            End Using
        End Sub
    End Class

End Namespace
