' ObredexCommon: the maker's shared library, written from its callers in ZalmeRix (not a stand-in).
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.Grid

Namespace ObredexCommon.Obredex.Views

    ''' <summary>The house look of a grid view.</summary>
    Public Class Grid
        Private ReadOnly view As GridView

        Public Sub New(view As GridView)
            Me.view = view
        End Sub

        Public Sub New(view As GridView, barManager As BarManager)
            Me.New(view)
        End Sub

        ''' <summary>Row numbers in the indicator column, that wide.</summary>
        Public Sub Indicator(Optional width As Integer = 40)
            view.OptionsView.ShowIndicator = True
            view.IndicatorWidth = width
        End Sub

        ''' <summary>A read-only list with row numbers; filtreSatiri adds the filter row (long lists).</summary>
        Public Sub ListeAyar(indicatorWidth As Integer, filtreSatiri As Boolean)
            Indicator(indicatorWidth)
            view.OptionsBehavior.Editable = False
            view.OptionsView.ShowGroupPanel = False
            view.OptionsView.ShowAutoFilterRow = filtreSatiri
        End Sub
    End Class

End Namespace
