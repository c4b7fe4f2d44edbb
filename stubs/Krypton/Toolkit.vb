' Stand-in for the Krypton Suite's toolkit (ComponentFactory.Krypton.Toolkit), which no registry here serves:
' plain Windows Forms controls with only the members that Ralmelin's forms use. Each palette is one plain colour
' scheme of the forms; styles are kept, not drawn.
Namespace ComponentFactory.Krypton.Toolkit

    Public Enum PaletteModeManager
        ProfessionalSystem
        ProfessionalOffice2003
        Office2007Blue
        Office2007Silver
        Office2007Black
        Office2010Blue
        Office2010Silver
        Office2010Black
        SparkleBlue
        SparkleOrange
        SparklePurple
    End Enum

    Public Enum PaletteMode
        Office2010Blue
    End Enum

    Public Enum LabelStyle
        NormalPanel
        ItalicPanel
    End Enum

    Public Enum TabBorderStyle
        OneNote
    End Enum

    Public Enum TabStyle
        OneNote
    End Enum

    Public Enum PaletteBackStyle
        PanelClient
    End Enum

    Public Enum PaletteBorderStyle
        HeaderCalendar
    End Enum

    Public Enum PaletteButtonStyle
        Form
    End Enum

    Public Enum PaletteButtonSpecStyle
        FormClose
    End Enum

    ''' <summary>
    ''' Keeps the palette mode that all forms share and colours every KryptonForm with it: a plain background
    ''' colour for each palette, with white text where it is dark.
    ''' </summary>
    Public Class KryptonManager
        Inherits Component

        Private Shared _globalPaletteMode As PaletteModeManager = PaletteModeManager.Office2007Blue

        ''' <summary>The background of each palette, in the order of PaletteModeManager.</summary>
        Private Shared ReadOnly Backgrounds As Color() = {
            SystemColors.Control, Color.FromArgb(196, 218, 250), Color.FromArgb(191, 219, 255), Color.FromArgb(208, 212, 221),
            Color.FromArgb(83, 83, 83), Color.FromArgb(207, 221, 238), Color.FromArgb(233, 236, 240), Color.FromArgb(60, 60, 60),
            Color.FromArgb(33, 58, 100), Color.FromArgb(248, 176, 96), Color.FromArgb(84, 52, 120)}

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property GlobalPaletteMode As PaletteModeManager
            Get
                Return _globalPaletteMode
            End Get
            Set(ByVal value As PaletteModeManager)
                _globalPaletteMode = value
                For Each form As Form In Application.OpenForms
                    If TypeOf form Is KryptonForm Then Apply(form)
                Next
            End Set
        End Property

        Friend Shared Sub Apply(ByVal form As Form)
            form.BackColor = Backgrounds(_globalPaletteMode)
            form.ForeColor = If(form.BackColor.GetBrightness() < 0.4, Color.White, SystemColors.ControlText)
        End Sub
    End Class

    ''' <summary>A form that takes the current palette when it loads.</summary>
    Public Class KryptonForm
        Inherits Form

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            MyBase.OnLoad(e)
            KryptonManager.Apply(Me)
        End Sub
    End Class

    Public Class KryptonPanel
        Inherits Panel
        Implements ISupportInitialize

        Public Property PaletteMode As PaletteMode

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>The text, heading and image of the control that owns it.</summary>
    Public Class ControlValues
        Private ReadOnly _owner As Object

        Public Sub New(ByVal owner As Object)
            _owner = owner
        End Sub

        Public Property Text As String
            Get
                Return _owner.Text
            End Get
            Set(ByVal value As String)
                _owner.Text = value
            End Set
        End Property

        Public Property Heading As String
            Get
                Return Text
            End Get
            Set(ByVal value As String)
                Text = value
            End Set
        End Property

        Public Property Image As Image
            Get
                Return _owner.Image
            End Get
            Set(ByVal value As Image)
                _owner.Image = value
            End Set
        End Property
    End Class

    Public Class ButtonSpecAny
        Inherits Component

        Public Event Click As EventHandler

        Public Property Tag As Object
        Public Property Style As PaletteButtonStyle
        Public Property Type As PaletteButtonSpecStyle
        Public Property UniqueName As String

        Friend Sub PerformClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class KryptonButton
        Inherits Button

        Public ReadOnly Property Values As New ControlValues(Me)
    End Class

    Public Class KryptonLabel
        Inherits Label

        Public ReadOnly Property Values As New ControlValues(Me)
        Public Property LabelStyle As LabelStyle

        Public Sub New()
            AutoSize = True
        End Sub
    End Class

    Public Class KryptonLinkLabel
        Inherits LinkLabel

        Public ReadOnly Property Values As New ControlValues(Me)

        Public Sub New()
            AutoSize = True
        End Sub
    End Class

    Public Class KryptonGroupBox
        Inherits GroupBox
        Implements ISupportInitialize

        Public ReadOnly Property Values As New ControlValues(Me)
        Public ReadOnly Property Panel As New KryptonPanel With {.Dock = DockStyle.Fill}

        Public Sub New()
            Controls.Add(Panel)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class KryptonMaskedTextBox
        Inherits MaskedTextBox

        Public Sub New()
            ' Input keeps dark text on its white background whatever the palette.
            ForeColor = SystemColors.WindowText
        End Sub
    End Class

    Public Class PaletteBack
        Public Property Color1 As Color
    End Class

    Public Class PaletteInputState
        Public ReadOnly Property Back As New PaletteBack
    End Class

    Public Class KryptonTextBox
        Inherits TextBox

        Public Sub New()
            ' Input keeps dark text on its white background whatever the palette.
            ForeColor = SystemColors.WindowText
        End Sub

        Public ReadOnly Property StateCommon As New PaletteInputState
    End Class

    Public Class KryptonRichTextBox
        Inherits RichTextBox

        Public Sub New()
            ' Input keeps dark text on its white background whatever the palette.
            ForeColor = SystemColors.WindowText
        End Sub

        Public ReadOnly Property ButtonSpecs As New List(Of ButtonSpecAny)
        Public Property AllowButtonSpecToolTips As Boolean
    End Class

    ''' <summary>
    ''' A DataGridView that raises RowValidating when the current cell leaves its row for another row, after ending
    ''' the cell's edit (a cancel keeps it there), and UserDeletingRow before the Delete key removes the selected
    ''' rows, as the grid does on Windows. Mono's own move of the current cell to the next new row, when the new
    ''' row's edit ends, is not made: on Windows the current cell stays in that row.
    ''' </summary>
    Public Class KryptonDataGridView
        Inherits DataGridView

        Private _newRowEditEnded As Boolean

        Protected Overrides Sub OnCellEndEdit(ByVal e As DataGridViewCellEventArgs)
            _newRowEditEnded = e.RowIndex = NewRowIndex
            MyBase.OnCellEndEdit(e)
        End Sub

        Protected Overrides Function SetCurrentCellAddressCore(ByVal columnIndex As Integer, ByVal rowIndex As Integer, ByVal setAnchorCellAddress As Boolean, ByVal validateCurrentCell As Boolean, ByVal throughMouseClick As Boolean) As Boolean
            If CurrentCell IsNot Nothing AndAlso rowIndex >= 0 AndAlso rowIndex <> CurrentCell.RowIndex Then
                If _newRowEditEnded Then
                    _newRowEditEnded = False
                    Return False
                End If
                If IsCurrentCellInEditMode Then EndEdit()
                Dim e As New DataGridViewCellCancelEventArgs(CurrentCell.ColumnIndex, CurrentCell.RowIndex)
                OnRowValidating(e)
                If e.Cancel Then Return False
            End If
            _newRowEditEnded = False
            Return MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
        End Function

        Protected Overrides Function ProcessDataGridViewKey(ByVal e As KeyEventArgs) As Boolean
            If e.KeyCode = Keys.Delete AndAlso AllowUserToDeleteRows Then
                For Each row As DataGridViewRow In SelectedRows
                    Dim deleting As New DataGridViewRowCancelEventArgs(row)
                    If Not row.IsNewRow Then OnUserDeletingRow(deleting)
                    If deleting.Cancel Then Return True
                Next
            End If
            Return MyBase.ProcessDataGridViewKey(e)
        End Function
    End Class

    Public Class KryptonDataGridViewCheckBoxColumn
        Inherits DataGridViewCheckBoxColumn
    End Class

End Namespace
