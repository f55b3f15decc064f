' Stands in for the DevExpress editors that src/ uses (DevExpress.Utils, DevExpress.XtraEditors and
' its Controls and Repository namespaces): own code on System.Windows.Forms, with only the members
' that src/ uses.

Namespace DevExpress.Utils

    Public Enum HorzAlignment
        Center
    End Enum

    ''' <summary>The font and back color that a control takes when its Options say so.</summary>
    Public Class AppearanceObject
        Public Property Font As Font
        Public Property BackColor As Color
        Public ReadOnly Property Options As New AppearanceOptions

        Friend Sub ApplyFont(ByVal target As Control)
            If Options.UseFont AndAlso Font IsNot Nothing Then target.Font = Font
        End Sub
    End Class

    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseBackColor As Boolean
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    ''' <summary>A push button with an appearance font and a tooltip.</summary>
    Public Class SimpleButton
        Inherits Button

        Private ReadOnly mTip As New System.Windows.Forms.ToolTip

        Public Sub New()
            ' The button keeps its own face on whatever background it stands.
            BackColor = SystemColors.Control
        End Sub

        Public ReadOnly Property Appearance As New AppearanceObject

        Public Property ToolTip As String
            Get
                Return mTip.GetToolTip(Me)
            End Get
            Set(ByVal value As String)
                mTip.SetToolTip(Me, value)
            End Set
        End Property

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            Appearance.ApplyFont(Me)
        End Sub
    End Class

    ''' <summary>A list box with an appearance font.</summary>
    Public Class ListBoxControl
        Inherits ListBox
        Implements ISupportInitialize

        Public ReadOnly Property Appearance As New AppearanceObject

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Appearance.ApplyFont(Me)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Controls

    Public Enum BorderStyles
        NoBorder
    End Enum

    Public Enum ButtonPredefines
        Combo
    End Enum

    Public Enum ColorText
        Native
    End Enum

    Public Enum ShowDropDown
        SingleClick
    End Enum

    ''' <summary>A button of an editor. The editors here draw their own buttons, so it holds nothing.</summary>
    Public Class EditorButton
        Public Sub New()
        End Sub

        Public Sub New(ByVal kind As ButtonPredefines, ByVal caption As String, ByVal width As Integer, ByVal enabled As Boolean, ByVal visible As Boolean, ByVal isLeft As Boolean, ByVal alignment As HorzAlignment, ByVal image As Image)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    ''' <summary>
    ''' Describes the editor of a grid row: CreateEditor makes the control, which calls back with each
    ''' value the user enters, and ShowValue puts a stored value (DBNull where there is none) into it.
    ''' </summary>
    Public MustInherit Class RepositoryItem
        Implements ISupportInitialize

        Public Property Name As String
        Public Property AutoHeight As Boolean = True
        Public ReadOnly Property Buttons As New List(Of EditorButton)

        Friend MustOverride Function CreateEditor(ByVal changed As Action(Of Object)) As Control
        Friend MustOverride Sub ShowValue(ByVal editor As Control, ByVal value As Object)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' Edits a color. A single click drops down a palette of the named colors; the first entry is the
    ''' stored color. With StoreColorAsInteger the value is the Int32 ARGB.
    ''' </summary>
    Public Class RepositoryItemColorEdit
        Inherits RepositoryItem

        Public ReadOnly Property Appearance As New AppearanceObject
        Public Property ColorAlignment As HorzAlignment
        Public Property ColorText As ColorText
        Public Property ShowColorDialog As Boolean = True
        Public Property ShowDropDown As ShowDropDown
        Public Property ShowPopupShadow As Boolean = True
        Public Property StoreColorAsInteger As Boolean

        Friend Overrides Function CreateEditor(ByVal changed As Action(Of Object)) As Control
            Dim editor As New ColorEditor
            AddHandler editor.SelectedIndexChanged, Sub() changed(If(StoreColorAsInteger, CObj(DirectCast(editor.SelectedItem, Color).ToArgb()), editor.SelectedItem))
            Return editor
        End Function

        Friend Overrides Sub ShowValue(ByVal editor As Control, ByVal value As Object)
            Dim cbEditor As ComboBox = DirectCast(editor, ComboBox)
            If IsDBNull(value) Then value = 0
            cbEditor.Items(0) = Color.FromArgb(CInt(value))
            cbEditor.SelectedIndex = 0
        End Sub
    End Class

    Friend Class ColorEditor
        Inherits ComboBox

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
            DrawMode = DrawMode.OwnerDrawFixed
            Items.Add(Color.Empty)
            For Each kcColor As KnownColor In [Enum].GetValues(GetType(KnownColor))
                Dim cPalette As Color = Color.FromKnownColor(kcColor)
                If Not cPalette.IsSystemColor AndAlso cPalette.A = 255 Then Items.Add(cPalette)
            Next
        End Sub

        Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index < 0 Then Return
            Dim cItem As Color = DirectCast(Items(e.Index), Color)
            Dim rSwatch As New Rectangle(e.Bounds.X + 2, e.Bounds.Y + 2, 24, e.Bounds.Height - 5)
            Using brSwatch As New SolidBrush(cItem)
                e.Graphics.FillRectangle(brSwatch, rSwatch)
            End Using
            e.Graphics.DrawRectangle(Pens.Black, rSwatch)
            ' Named colors show their name, others their components (alpha only when not opaque).
            Dim sText As String = If(cItem.IsNamedColor, cItem.Name, cItem.R & ", " & cItem.G & ", " & cItem.B & If(cItem.A < 255, ", " & cItem.A, ""))
            TextRenderer.DrawText(e.Graphics, sText, e.Font, New Point(rSwatch.Right + 4, e.Bounds.Y + 1), e.ForeColor)
        End Sub
    End Class

    ''' <summary>Edits a whole number from 0 to MaxValue.</summary>
    Public Class RepositoryItemSpinEdit
        Inherits RepositoryItem

        Public Property MaxValue As Decimal = 100

        Friend Overrides Function CreateEditor(ByVal changed As Action(Of Object)) As Control
            Dim editor As New NumericUpDown With {.Minimum = 0, .Maximum = MaxValue}
            AddHandler editor.ValueChanged, Sub() changed(CInt(editor.Value))
            Return editor
        End Function

        Friend Overrides Sub ShowValue(ByVal editor As Control, ByVal value As Object)
            Dim nudEditor As NumericUpDown = DirectCast(editor, NumericUpDown)
            If IsDBNull(value) Then value = 0
            nudEditor.Value = Math.Max(nudEditor.Minimum, Math.Min(nudEditor.Maximum, CDec(value)))
        End Sub
    End Class

    ''' <summary>Edits text.</summary>
    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem

        Friend Overrides Function CreateEditor(ByVal changed As Action(Of Object)) As Control
            Dim editor As New TextBox
            AddHandler editor.TextChanged, Sub() changed(editor.Text)
            Return editor
        End Function

        Friend Overrides Sub ShowValue(ByVal editor As Control, ByVal value As Object)
            editor.Text = If(IsDBNull(value), "", CStr(value))
        End Sub
    End Class

End Namespace
