'-------------------------------------------------------------------------------
'   Stand-in for GrapeCity.Win.MultiRow, the grid library, which can't be had.
'   GcMultiRow hands the work on to a WinForms DataGridView: one record on one
'   line, laid out by a Template of header cells and row cells; the header click
'   is left to the form (the DataGridView's own sorting is off).
'-------------------------------------------------------------------------------
Imports System.ComponentModel

Namespace GrapeCity.Win.MultiRow

    Public Enum ClipboardCopyMode
        Disable
        EnableWithoutHeaderText
    End Enum

    Public Enum MouseWheelScroll
        ByRow
        ByPage
    End Enum

    Public Class CellStyle
        Public Property SelectionBackColor As Color
        Public Property SelectionForeColor As Color
        Public Property Format As String = ""
        Public Property TextAlign As DataGridViewContentAlignment = DataGridViewContentAlignment.MiddleLeft
    End Class

    Public Class ColumnHeaderCell
        Public Property Name As String
        Public Property Value As String
        Public Property Width As Integer = 80
    End Class

    Public Class TextBoxCell
        Public Property Name As String
        Public Property DataField As String
        Public Property Style As New CellStyle
    End Class

    ''' <summary>Header cell i heads row cell i.</summary>
    Public Class Template
        Inherits Component
        Public ReadOnly Property ColumnHeaders As New List(Of ColumnHeaderCell)
        Public ReadOnly Property Cells As New List(Of TextBoxCell)
    End Class

    Public Class CellEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowIndex As Integer
        Public Sub New(ByVal intRow As Integer)
            RowIndex = intRow
        End Sub
    End Class

    ''' <summary>RowIndex is -1 on a header; CellName is the name of the clicked cell.</summary>
    Public Class CellMouseEventArgs
        Inherits CellEventArgs
        Public ReadOnly Property CellName As String
        Public Sub New(ByVal intRow As Integer, ByVal strCellName As String)
            MyBase.New(intRow)
            CellName = strCellName
        End Sub
    End Class

    Public Class Cell
        Private mdgvCell As DataGridViewCell
        Friend Sub New(ByVal dgvCell As DataGridViewCell)
            mdgvCell = dgvCell
        End Sub
        Public ReadOnly Property Value As Object
            Get
                Return mdgvCell.Value
            End Get
        End Property
        ''' <summary>A hidden cell keeps its value and shows blank.</summary>
        Public Property Visible As Boolean
            Get
                Return mdgvCell.Tag Is Nothing
            End Get
            Set(value As Boolean)
                mdgvCell.Tag = If(value, Nothing, "hidden")
                mdgvCell.DataGridView.InvalidateCell(mdgvCell)
            End Set
        End Property
    End Class

    Public Class Row
        Private mdgvRow As DataGridViewRow
        Friend Sub New(ByVal dgvRow As DataGridViewRow)
            mdgvRow = dgvRow
        End Sub
        Public ReadOnly Property Index As Integer
            Get
                Return mdgvRow.Index
            End Get
        End Property
        Public ReadOnly Property Cells(ByVal intCell As Integer) As Cell
            Get
                Return New Cell(mdgvRow.Cells(intCell))
            End Get
        End Property
        Public ReadOnly Property DefaultCellStyle As DataGridViewCellStyle
            Get
                Return mdgvRow.DefaultCellStyle
            End Get
        End Property
        Public Property BackColor As Color
            Get
                Return mdgvRow.DefaultCellStyle.BackColor
            End Get
            Set(value As Color)
                mdgvRow.DefaultCellStyle.BackColor = value
            End Set
        End Property
    End Class

    Public Class GcMultiRow
        Inherits Control
        Implements ISupportInitialize

        Public Event CellMouseClick As EventHandler(Of CellMouseEventArgs)
        Public Event CellMouseDoubleClick As EventHandler(Of CellMouseEventArgs)
        Public Event RowEnter As EventHandler(Of CellEventArgs)
        Public Event RowLeave As EventHandler(Of CellEventArgs)

        Private WithEvents mdgv As New DataGridView
        Private mTemplate As Template
        Private mRowsDefaultCellStyle As New CellStyle

        Public Property AllowClipboard As Boolean = True
        Public Property ClipboardCopyMode As ClipboardCopyMode
        Public Property MouseWheelScroll As MouseWheelScroll
        ''' <summary>Kept as set; the one-line records need the horizontal bar too.</summary>
        Public Property ScrollBars As ScrollBars = ScrollBars.Both

        Public Sub New()
            mdgv.Dock = DockStyle.Fill
            mdgv.AutoGenerateColumns = False
            mdgv.ReadOnly = True
            mdgv.RowHeadersVisible = False
            mdgv.ScrollBars = ScrollBars.Both
            Me.Controls.Add(mdgv)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ' AllowClipboard and ClipboardCopyMode reach the grid only here, so changing them
            ' after EndInit has no effect in this stub, unlike MultiRow, where these properties
            ' take effect whenever they are set.
            mdgv.ClipboardCopyMode = If(AllowClipboard And ClipboardCopyMode <> ClipboardCopyMode.Disable,
                                        DataGridViewClipboardCopyMode.EnableWithoutHeaderText, DataGridViewClipboardCopyMode.Disable)
        End Sub

        Public Property AllowUserToAddRows As Boolean
            Get
                Return mdgv.AllowUserToAddRows
            End Get
            Set(value As Boolean)
                mdgv.AllowUserToAddRows = value
            End Set
        End Property

        Public Property AllowUserToDeleteRows As Boolean
            Get
                Return mdgv.AllowUserToDeleteRows
            End Get
            Set(value As Boolean)
                mdgv.AllowUserToDeleteRows = value
            End Set
        End Property

        Public Property AllowUserToResize As Boolean
            Get
                Return mdgv.AllowUserToResizeColumns
            End Get
            Set(value As Boolean)
                mdgv.AllowUserToResizeColumns = value
                mdgv.AllowUserToResizeRows = value
            End Set
        End Property

        Public Property MultiSelect As Boolean
            Get
                Return mdgv.MultiSelect
            End Get
            Set(value As Boolean)
                mdgv.MultiSelect = value
            End Set
        End Property

        Public Property RowsDefaultCellStyle As CellStyle
            Get
                Return mRowsDefaultCellStyle
            End Get
            Set(value As CellStyle)
                mRowsDefaultCellStyle = value
                ' Only the two selection colours reach the grid, and the Format and TextAlign of
                ' the assigned style are ignored in this stub, unlike MultiRow, which applies the
                ' whole style to the rows.
                mdgv.RowsDefaultCellStyle.SelectionBackColor = value.SelectionBackColor
                mdgv.RowsDefaultCellStyle.SelectionForeColor = value.SelectionForeColor
            End Set
        End Property

        ''' <summary>Lays the columns out: header cell i over row cell i.</summary>
        Public Property Template As Template
            Get
                Return mTemplate
            End Get
            Set(value As Template)
                Dim i As Integer
                Dim col As DataGridViewTextBoxColumn

                mTemplate = value
                mdgv.Columns.Clear()
                For i = 0 To value.Cells.Count - 1
                    col = New DataGridViewTextBoxColumn
                    col.Name = value.ColumnHeaders(i).Name
                    col.HeaderText = value.ColumnHeaders(i).Value
                    col.Width = value.ColumnHeaders(i).Width
                    col.DataPropertyName = value.Cells(i).DataField
                    col.DefaultCellStyle.Format = value.Cells(i).Style.Format
                    col.DefaultCellStyle.Alignment = value.Cells(i).Style.TextAlign
                    col.SortMode = DataGridViewColumnSortMode.NotSortable
                    mdgv.Columns.Add(col)
                Next
            End Set
        End Property

        Public Property DataSource As Object
            Get
                Return mdgv.DataSource
            End Get
            Set(value As Object)
                mdgv.DataSource = value
            End Set
        End Property

        Public ReadOnly Property Rows(ByVal intRow As Integer) As Row
            Get
                Return New Row(mdgv.Rows(intRow))
            End Get
        End Property

        Public ReadOnly Property CurrentRow As Row
            Get
                Return If(mdgv.CurrentRow Is Nothing, Nothing, New Row(mdgv.CurrentRow))
            End Get
        End Property

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            mdgv.Focus()
        End Sub

        Private Function CellName(ByVal e As DataGridViewCellMouseEventArgs) As String
            If e.ColumnIndex < 0 Then Return ""
            If e.RowIndex < 0 Then Return mTemplate.ColumnHeaders(e.ColumnIndex).Name
            Return mTemplate.Cells(e.ColumnIndex).Name
        End Function

        Private Sub mdgv_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles mdgv.CellFormatting
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso mdgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Tag IsNot Nothing Then
                e.Value = ""
                e.FormattingApplied = True
            End If
        End Sub

        ''' <summary>A header's click comes from ColumnHeaderMouseClick, the one event that Mono raises for it.</summary>
        Private Sub mdgv_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles mdgv.CellMouseClick
            If e.RowIndex >= 0 Then RaiseEvent CellMouseClick(Me, New CellMouseEventArgs(e.RowIndex, CellName(e)))
        End Sub

        Private Sub mdgv_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles mdgv.ColumnHeaderMouseClick
            RaiseEvent CellMouseClick(Me, New CellMouseEventArgs(-1, CellName(e)))
        End Sub

        Private Sub mdgv_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles mdgv.CellMouseDoubleClick
            RaiseEvent CellMouseDoubleClick(Me, New CellMouseEventArgs(e.RowIndex, CellName(e)))
        End Sub

        Private Sub mdgv_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles mdgv.RowEnter
            RaiseEvent RowEnter(Me, New CellEventArgs(e.RowIndex))
        End Sub

        Private Sub mdgv_RowLeave(sender As Object, e As DataGridViewCellEventArgs) Handles mdgv.RowLeave
            RaiseEvent RowLeave(Me, New CellEventArgs(e.RowIndex))
        End Sub

    End Class

End Namespace
