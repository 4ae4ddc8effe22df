' Stand-in for the DevExpress tab control: a WinForms TabControl whose pages can be hidden.
Imports System.ComponentModel

Namespace DevExpress.XtraTab

    ''' <summary>TabControl whose TabPages list holds every page, shown or hidden; only pages with PageVisible get a tab.</summary>
    Public Class XtraTabControl
        Inherits TabControl
        Implements ISupportInitialize

        Public Sub New()
            TabPages = New XtraTabPageCollection(Me)
        End Sub

        ''' <summary>All pages in order, including hidden ones.</summary>
        Public Shadows ReadOnly Property TabPages As XtraTabPageCollection

        ''' <summary>The page whose tab is selected; setting a page that has no tab does nothing.</summary>
        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(value As XtraTabPage)
                If value IsNot Nothing AndAlso MyBase.TabPages.Contains(value) Then SelectedTab = value
            End Set
        End Property

        ''' <summary>Index of the selected page in TabPages (hidden pages count), -1 when none.</summary>
        Public Property SelectedTabPageIndex As Integer
            Get
                Return TabPages.IndexOf(SelectedTabPage)
            End Get
            Set(value As Integer)
                If value >= 0 AndAlso value < TabPages.Count Then SelectedTabPage = TabPages(value)
            End Set
        End Property

        ''' <summary>Gives tabs to exactly the visible pages, in list order, keeping the selection if its page stays.</summary>
        Friend Sub ShowPages()
            Dim selected = SelectedTab
            MyBase.TabPages.Clear()
            For Each page In TabPages
                If page.PageVisible Then MyBase.TabPages.Add(page)
            Next
            If selected IsNot Nothing AndAlso MyBase.TabPages.Contains(selected) Then SelectedTab = selected
        End Sub

        Private Sub Init() Implements ISupportInitialize.BeginInit, ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Page list of an XtraTabControl; each change refreshes the control's tabs.</summary>
    Public Class XtraTabPageCollection
        Inherits ObjectModel.Collection(Of XtraTabPage)
        Private ReadOnly _owner As XtraTabControl

        Friend Sub New(owner As XtraTabControl)
            _owner = owner
        End Sub

        Public Sub AddRange(pages As XtraTabPage())
            For Each page In pages
                Add(page)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As XtraTabPage)
            MyBase.InsertItem(index, item)
            item.Owner = _owner
            _owner.ShowPages()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Me(index).Owner = Nothing
            MyBase.RemoveItem(index)
            _owner.ShowPages()
        End Sub

        Protected Overrides Sub ClearItems()
            While Count > 0
                RemoveAt(0)
            End While
        End Sub
    End Class

    ''' <summary>TabPage that can stay in its control's TabPages without a tab.</summary>
    Public Class XtraTabPage
        Inherits TabPage
        Friend Owner As XtraTabControl
        Private _pageVisible As Boolean = True

        ''' <summary>False takes the page's tab off the control; works before or after the page is added.</summary>
        Public Property PageVisible As Boolean
            Get
                Return _pageVisible
            End Get
            Set(value As Boolean)
                _pageVisible = value
                If Owner IsNot Nothing Then Owner.ShowPages()
            End Set
        End Property
    End Class

End Namespace
