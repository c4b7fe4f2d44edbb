' Stand-in for the Krypton Suite's navigator and docking parts (ComponentFactory.Krypton.Navigator / .Docking):
' a panel that shows its pages one at a time under a bar of tab buttons, with a small button for each
' ButtonSpecAny of a page. Only the members that Ralmelin's forms use.
Namespace ComponentFactory.Krypton.Navigator

    Public Enum ButtonDisplay
        ShowEnabled
    End Enum

    Public Enum NavigatorMode
        BarCheckButtonGroupInside
    End Enum

    Public Class KryptonPage
        Inherits Panel

        Public ReadOnly Property ButtonSpecs As New List(Of ButtonSpecAny)
        Public Property ToolTipTitle As String
    End Class

End Namespace

Namespace ComponentFactory.Krypton.Docking

    ''' <summary>The look of the navigator's bar, buttons, group and panel: kept, not drawn.</summary>
    Public Class NavigatorValues
        Public Property TabBorderStyle As TabBorderStyle
        Public Property TabStyle As TabStyle
        Public Property CloseButtonDisplay As ButtonDisplay
        Public Property GroupBackStyle As PaletteBackStyle
        Public Property GroupBorderStyle As PaletteBorderStyle
        Public Property PanelBackStyle As PaletteBackStyle
    End Class

    Public Class KryptonPageCollection
        Inherits Collection(Of KryptonPage)

        Private ReadOnly _owner As KryptonDockableNavigator

        Friend Sub New(ByVal owner As KryptonDockableNavigator)
            _owner = owner
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As KryptonPage)
            MyBase.InsertItem(index, item)
            _owner.AddTab(item)
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            Dim page As KryptonPage = Me(index)
            MyBase.RemoveItem(index)
            _owner.RemoveTab(page)
        End Sub
    End Class

    Public Class KryptonDockableNavigator
        Inherits Panel
        Implements ISupportInitialize

        Private ReadOnly _tabBar As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True}
        Private _selectedPage As KryptonPage

        Public ReadOnly Property Pages As KryptonPageCollection
        Public ReadOnly Property Bar As New NavigatorValues
        Public ReadOnly Property Button As New NavigatorValues
        Public ReadOnly Property Group As New NavigatorValues
        Public ReadOnly Property Panel As New NavigatorValues
        Public Property NavigatorMode As NavigatorMode
        Public Property PageBackStyle As PaletteBackStyle

        Public Sub New()
            Pages = New KryptonPageCollection(Me)
            Controls.Add(_tabBar)
        End Sub

        Public Property SelectedPage As KryptonPage
            Get
                Return _selectedPage
            End Get
            Set(ByVal value As KryptonPage)
                _selectedPage = value
                For Each page As KryptonPage In Pages
                    page.Visible = page Is value
                Next
                For Each header As Control In _tabBar.Controls
                    If TypeOf header Is CheckBox Then DirectCast(header, CheckBox).Checked = header.Tag Is value
                Next
            End Set
        End Property

        Public Sub PerformCloseAction(ByVal page As KryptonPage)
            Pages.Remove(page)
        End Sub

        Friend Sub AddTab(ByVal page As KryptonPage)
            Dim header As New CheckBox With {.Appearance = Appearance.Button, .AutoSize = True, .Text = page.Text, .Tag = page}

            page.Dock = DockStyle.Fill
            Controls.Add(page)
            ' The filled page comes first in the z-order so that it is laid out below the bar.
            page.BringToFront()
            AddHandler header.Click, Sub() SelectedPage = page
            AddHandler page.TextChanged, Sub() header.Text = page.Text
            _tabBar.Controls.Add(header)
            For Each spec As ButtonSpecAny In page.ButtonSpecs
                ' Every ButtonSpecAny becomes a plain button labelled "x", whatever its Type or
                ' Style, whereas Krypton draws the glyph that its Type names.
                Dim specButton As New System.Windows.Forms.Button With {.Text = "x", .Size = New Size(22, 22), .Tag = spec}
                AddHandler specButton.Click, Sub() spec.PerformClick()
                _tabBar.Controls.Add(specButton)
            Next
            SelectedPage = If(_selectedPage, page)
        End Sub

        Friend Sub RemoveTab(ByVal page As KryptonPage)
            For i As Integer = _tabBar.Controls.Count - 1 To 0 Step -1
                If _tabBar.Controls(i).Tag Is page OrElse page.ButtonSpecs.Contains(TryCast(_tabBar.Controls(i).Tag, ButtonSpecAny)) Then
                    _tabBar.Controls.RemoveAt(i)
                End If
            Next
            Controls.Remove(page)
            If _selectedPage Is page Then
                SelectedPage = If(Pages.Count > 0, Pages(Pages.Count - 1), Nothing)
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
