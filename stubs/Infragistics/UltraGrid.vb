' Stand-in for Infragistics.Win.UltraWinGrid (commercial, not served): UltraGrid on a DataGridView,
' with only the members that frmPTR uses. Setting DataSource builds band 0 over the grid's real
' columns and raises InitializeLayout; the column and override settings act on the DataGridView.
' The designer's other settings are plain properties that keep their value.
Imports System.ComponentModel

Namespace Infragistics.Win.UltraWinGrid

    Public Class UltraGrid
        Inherits DataGridView

        Public Event InitializeLayout As EventHandler(Of InitializeLayoutEventArgs)

        Public ReadOnly Property DisplayLayout As UltraGridLayout

        Public Sub New()
            DisplayLayout = New UltraGridLayout(Me)
        End Sub

        Protected Overrides Sub OnDataSourceChanged(e As EventArgs)
            MyBase.OnDataSourceChanged(e)
            DisplayLayout.Bands = New List(Of UltraGridBand) From {New UltraGridBand(Columns)}
            RaiseEvent InitializeLayout(Me, New InitializeLayoutEventArgs())
        End Sub
    End Class

    Public Class InitializeLayoutEventArgs
        Inherits EventArgs
    End Class

    Public Class UltraGridLayout
        Public Sub New(grid As UltraGrid)
            Override = New UltraGridOverride(grid)
        End Sub

        Public Property Bands As New List(Of UltraGridBand)
        Public ReadOnly Property Override As UltraGridOverride
        Public ReadOnly Property GroupByBox As New GroupByBox
        Public Property Appearance As Appearance
        Public Property BorderStyle As UIElementBorderStyle
        Public Property CaptionVisible As DefaultableBoolean
        Public Property MaxColScrollRegions As Integer
        Public Property MaxRowScrollRegions As Integer
        Public Property ScrollBounds As ScrollBounds
        Public Property ScrollStyle As ScrollStyle
        Public Property ViewStyleBand As ViewStyleBand
    End Class

    Public Class GroupByBox
        Public Property Hidden As Boolean
        Public Property Appearance As Appearance
        Public Property BandLabelAppearance As Appearance
        Public Property PromptAppearance As Appearance
        Public Property BorderStyle As UIElementBorderStyle
    End Class

    Public Class UltraGridOverride
        Private ReadOnly Grid As UltraGrid
        Private _headerAppearance As Appearance

        Public Sub New(grid As UltraGrid)
            Me.Grid = grid
        End Sub

        ' The headers take this appearance's style, so later changes to it show on them too.
        Public Property HeaderAppearance As Appearance
            Get
                Return _headerAppearance
            End Get
            Set(value As Appearance)
                _headerAppearance = value
                Grid.EnableHeadersVisualStyles = False
                Grid.ColumnHeadersDefaultCellStyle = value.Style
            End Set
        End Property

        ' Both actions that frmPTR uses start editing an editable cell on a click.
        Public WriteOnly Property CellClickAction As CellClickAction
            Set(value As CellClickAction)
                Grid.EditMode = DataGridViewEditMode.EditOnEnter
            End Set
        End Property

        ''' <summary>
        ''' This is only stored. Header clicks follow each DataGridView column's own sort mode, one
        ''' column at a time, not the multi-column sorting that Infragistics gives for SortMulti.
        ''' </summary>
        Public Property HeaderClickAction As HeaderClickAction
        Public Property HeaderStyle As HeaderStyle
        ''' <summary>
        ''' Setting this to False only stores the value, so the DataGridView keeps showing its row
        ''' headers. In Infragistics, False hides the row selectors.
        ''' </summary>
        Public Property RowSelectors As DefaultableBoolean
        Public Property BorderStyleCell As UIElementBorderStyle
        Public Property BorderStyleRow As UIElementBorderStyle
        Public Property CellPadding As Integer
        Public Property ActiveCellAppearance As Appearance
        Public Property ActiveRowAppearance As Appearance
        Public Property CardAreaAppearance As Appearance
        ''' <summary>
        ''' These override-level appearances are only stored and colour nothing, while a column's
        ''' own CellAppearance does reach its cells. In Infragistics they apply band-wide.
        ''' </summary>
        Public Property CellAppearance As Appearance
        Public Property GroupByRowAppearance As Appearance
        Public Property RowAppearance As Appearance
        Public Property TemplateAddRowAppearance As Appearance
    End Class

    Public Class UltraGridBand
        Public ReadOnly Property Columns As New List(Of UltraGridColumn)
        Public ReadOnly Property ColumnFilters As New ColumnFiltersCollection

        Friend Sub New(gridColumns As DataGridViewColumnCollection)
            For Each column As DataGridViewColumn In gridColumns
                Columns.Add(New UltraGridColumn(column))
            Next
        End Sub
    End Class

    Public Class ColumnFiltersCollection
        ' The stand-in grid offers no column filters, so there is never one to clear.
        Public Sub ClearAllFilters()
        End Sub
    End Class

    Public Class UltraGridColumn
        Private ReadOnly Column As DataGridViewColumn

        Friend Sub New(column As DataGridViewColumn)
            Me.Column = column
            CellAppearance = New Appearance With {.Style = column.DefaultCellStyle}
        End Sub

        Public ReadOnly Property CellAppearance As Appearance

        Public WriteOnly Property Width As Integer
            Set(value As Integer)
                Column.Width = value
            End Set
        End Property

        Public WriteOnly Property Hidden As Boolean
            Set(value As Boolean)
                Column.Visible = Not value
            End Set
        End Property

        Public WriteOnly Property CellActivation As Activation
            Set(value As Activation)
                Column.ReadOnly = (value = Activation.NoEdit)
            End Set
        End Property

        Public WriteOnly Property SortIndicator As SortIndicator
            Set(value As SortIndicator)
                If value = UltraWinGrid.SortIndicator.Ascending Then Column.DataGridView.Sort(Column, ListSortDirection.Ascending)
            End Set
        End Property
    End Class

    Public Enum Activation
        AllowEdit
        NoEdit
    End Enum

    Public Enum SortIndicator
        None
        Ascending
    End Enum

    Public Enum CellClickAction
        EditAndSelectText
        Edit
    End Enum

    Public Enum HeaderClickAction
        SortMulti
        [Select]
    End Enum

    Public Enum ScrollBounds
        ScrollToFill
    End Enum

    Public Enum ScrollStyle
        Immediate
    End Enum

    Public Enum ViewStyleBand
        OutlookGroupBy
    End Enum

End Namespace
