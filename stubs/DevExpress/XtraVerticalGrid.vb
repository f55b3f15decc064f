' Stands in for the DevExpress vertical grid that src/ uses (DevExpress.XtraVerticalGrid and its Rows
' and Events namespaces): own code on System.Windows.Forms, with only the members that src/ uses.

Namespace DevExpress.XtraVerticalGrid

    Public Enum LayoutViewStyle
        SingleRecordView
    End Enum

    Public Enum ScrollVisibility
        Vertical
    End Enum

    Public Class VGridOptionsBehavior
        Public Property ResizeHeaderPanel As Boolean = True
        Public Property ResizeRowHeaders As Boolean = True
        Public Property ResizeRowValues As Boolean = True
    End Class

    ''' <summary>
    ''' A vertically scrolling grid that shows one record, the current one of DataSource, with a row
    ''' for each field: the caption in a header RowHeaderWidth wide and the editor RecordWidth wide.
    ''' Category rows head their child rows. The record is found through the CurrencyManager of the
    ''' grid's BindingContext, so moving its Position shows another record, and a value that the user
    ''' edits is stored in the current DataRow.
    ''' </summary>
    Public Class VGridControl
        Inherits ScrollableControl
        Implements ISupportInitialize

        Private ReadOnly mHeaders As New Dictionary(Of BaseRow, Label)
        Private ReadOnly mEditors As New Dictionary(Of BaseRow, Control)
        Private ReadOnly mPlainText As New RepositoryItemTextEdit
        Private mDataSource As Object
        Private mManager As CurrencyManager
        Private mFocusedRow As BaseRow
        Private mShowing As Boolean

        Public Event CellValueChanging As CellValueChangedEventHandler
        Public Event FocusedRowChanged As FocusedRowChangedEventHandler

        Public Sub New()
            AutoScroll = True
            BackColor = SystemColors.Window
        End Sub

        Public ReadOnly Property Rows As New List(Of BaseRow)
        Public ReadOnly Property RepositoryItems As New List(Of RepositoryItem)
        ''' <summary>
        ''' OptionsBehavior, BorderStyle, LayoutStyle and ScrollVisibility are only stored: nothing
        ''' in this stub reads them, unlike the DevExpress grid, which applies them to how it sizes,
        ''' borders, arranges and scrolls its rows.
        ''' </summary>
        Public ReadOnly Property OptionsBehavior As New VGridOptionsBehavior
        Public Property BorderStyle As BorderStyles
        Public Property LayoutStyle As LayoutViewStyle
        Public Property ScrollVisibility As ScrollVisibility
        Public Property RowHeaderWidth As Integer = 100
        Public Property RecordWidth As Integer = 100

        Public Property DataSource As Object
            Get
                Return mDataSource
            End Get
            Set(ByVal value As Object)
                mDataSource = value
                Bind()
            End Set
        End Property

        Public Property FocusedRow As BaseRow
            Get
                Return mFocusedRow
            End Get
            Set(ByVal value As BaseRow)
                If value Is mFocusedRow Then Return
                mFocusedRow = value
                RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(value))
            End Set
        End Property

        ''' <summary>
        ''' BeginInit does nothing, and EndInit is the only place that makes headers and editors. So
        ''' in this stub, rows added to Rows or ChildRows after EndInit never appear, and
        ''' RowHeaderWidth or RecordWidth set later resize nothing; the DevExpress grid shows rows
        ''' added at run time and lays out again when these widths change.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            AddRows(Rows, 0)
            LayoutRows()
            ShowValues()
        End Sub

        ''' <summary>The type of the bound field; Object where there is no such field.</summary>
        Friend Function FieldType(ByVal fieldName As String) As Type
            Dim pdField As PropertyDescriptor = Nothing
            If mManager IsNot Nothing Then pdField = mManager.GetItemProperties().Find(fieldName, False)
            Return If(pdField Is Nothing, GetType(Object), pdField.PropertyType)
        End Function

        Private Sub AddRows(ByVal rowList As List(Of BaseRow), ByVal depth As Integer)
            For Each brThis As BaseRow In rowList
                Dim lblHeader As New Label With {.Text = brThis.Properties.Caption, .AutoSize = False, .TextAlign = ContentAlignment.MiddleLeft,
                    .Padding = New Padding(depth * 12, 0, 0, 0), .Height = brThis.Height, .Width = RowHeaderWidth}
                AddHandler lblHeader.Click, Sub() FocusRow(brThis)
                If TypeOf brThis Is CategoryRow Then
                    lblHeader.Width = RowHeaderWidth + RecordWidth
                    lblHeader.Font = New Font(Font, FontStyle.Bold)
                    lblHeader.BackColor = SystemColors.ControlDark
                Else
                    ' A row without RowEdit gets a plain text box in this stub, whereas the
                    ' DevExpress grid picks a default editor from the bound field's type.
                    Dim riEdit As RepositoryItem = If(brThis.Properties.RowEdit, mPlainText)
                    Dim ctlEditor As Control = riEdit.CreateEditor(Sub(value) EditValue(brThis, value))
                    ctlEditor.Name = brThis.Name
                    ctlEditor.SetBounds(RowHeaderWidth, 0, RecordWidth, brThis.Height)
                    AddHandler ctlEditor.Enter, Sub() FocusedRow = brThis
                    Controls.Add(ctlEditor)
                    mEditors(brThis) = ctlEditor
                End If
                Controls.Add(lblHeader)
                mHeaders(brThis) = lblHeader
                brThis.Grid = Me
                AddRows(brThis.ChildRows, depth + 1)
            Next
        End Sub

        ''' <summary>Stacks the rows that are shown, each below the last; a hidden row hides its children.</summary>
        Friend Sub LayoutRows()
            Dim iTop As Integer = AutoScrollPosition.Y
            PlaceRows(Rows, True, iTop)
        End Sub

        Private Sub PlaceRows(ByVal rowList As List(Of BaseRow), ByVal shown As Boolean, ByRef top As Integer)
            For Each brRow As BaseRow In rowList
                Dim bVisible As Boolean = shown AndAlso brRow.Visible
                Dim ctlEditor As Control = Nothing
                mHeaders(brRow).Visible = bVisible
                mHeaders(brRow).Top = top
                If mEditors.TryGetValue(brRow, ctlEditor) Then
                    ctlEditor.Visible = bVisible
                    ctlEditor.Top = top
                End If
                If bVisible Then top += brRow.Height
                PlaceRows(brRow.ChildRows, bVisible, top)
            Next
        End Sub

        Private Sub FocusRow(ByVal row As BaseRow)
            Dim ctlEditor As Control = Nothing
            If mEditors.TryGetValue(row, ctlEditor) Then ctlEditor.Focus()
            FocusedRow = row
        End Sub

        Protected Overrides Sub OnBindingContextChanged(ByVal e As EventArgs)
            MyBase.OnBindingContextChanged(e)
            Bind()
        End Sub

        ''' <summary>Follows the CurrencyManager of DataSource in the grid's BindingContext.</summary>
        Private Sub Bind()
            If mDataSource Is Nothing OrElse BindingContext Is Nothing Then Return
            Dim cmSource As CurrencyManager = DirectCast(BindingContext(mDataSource), CurrencyManager)
            If cmSource Is mManager Then Return
            mManager = cmSource
            AddHandler mManager.PositionChanged, AddressOf Source_Changed
            AddHandler DirectCast(mManager.List, IBindingList).ListChanged, AddressOf Source_Changed
            ShowValues()
        End Sub

        Private Sub Source_Changed(ByVal sender As Object, ByVal e As EventArgs)
            ShowValues()
        End Sub

        Private Function CurrentRow() As DataRow
            If mManager Is Nothing OrElse mManager.Position < 0 OrElse mManager.Position >= mManager.Count Then Return Nothing
            Return DirectCast(mManager.Current, DataRowView).Row
        End Function

        ''' <summary>Puts the current record's values into the editors.</summary>
        Private Sub ShowValues()
            Dim drCurrent As DataRow = CurrentRow()
            mShowing = True
            For Each kvEditor As KeyValuePair(Of BaseRow, Control) In mEditors
                Dim sField As String = kvEditor.Key.Properties.FieldName
                Dim oValue As Object = DBNull.Value
                If drCurrent IsNot Nothing AndAlso drCurrent.Table.Columns.Contains(sField) Then oValue = drCurrent(sField)
                Dim riEdit As RepositoryItem = If(kvEditor.Key.Properties.RowEdit, mPlainText)
                riEdit.ShowValue(kvEditor.Value, oValue)
                kvEditor.Value.Enabled = drCurrent IsNot Nothing
            Next
            mShowing = False
        End Sub

        ''' <summary>Raises CellValueChanging for a value that the user entered, then stores it.</summary>
        Private Sub EditValue(ByVal row As BaseRow, ByVal value As Object)
            Dim drCurrent As DataRow = CurrentRow()
            If mShowing OrElse drCurrent Is Nothing Then Return
            RaiseEvent CellValueChanging(Me, New CellValueChangedEventArgs(row, value))
            drCurrent(row.Properties.FieldName) = value
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraVerticalGrid.Rows

    Public MustInherit Class BaseRow
        Private mVisible As Boolean = True
        Friend Grid As VGridControl

        Protected Sub New()
            Properties = New RowProperties(Me)
        End Sub

        Public Property Name As String
        Public Property Height As Integer = 24
        Public ReadOnly Property Properties As RowProperties
        Public ReadOnly Property ChildRows As New List(Of BaseRow)

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(ByVal value As Boolean)
                mVisible = value
                If Grid IsNot Nothing Then Grid.LayoutRows()
            End Set
        End Property
    End Class

    Public Class CategoryRow
        Inherits BaseRow
    End Class

    Public Class EditorRow
        Inherits BaseRow
    End Class

    Public Class RowProperties
        Private ReadOnly mRow As BaseRow

        Friend Sub New(ByVal row As BaseRow)
            mRow = row
        End Sub

        Public Property Caption As String = ""
        Public Property FieldName As String = ""
        Public Property RowEdit As RepositoryItem

        ''' <summary>The type of the bound field; a category row, which has none, answers Object.</summary>
        Public ReadOnly Property RowType As Type
            Get
                If mRow.Grid Is Nothing Then Return GetType(Object)
                Return mRow.Grid.FieldType(FieldName)
            End Get
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraVerticalGrid.Events

    Public Delegate Sub CellValueChangedEventHandler(ByVal sender As Object, ByVal e As CellValueChangedEventArgs)
    Public Delegate Sub FocusedRowChangedEventHandler(ByVal sender As Object, ByVal e As FocusedRowChangedEventArgs)

    Public Class CellValueChangedEventArgs
        Inherits EventArgs

        Public Sub New(ByVal row As BaseRow, ByVal value As Object)
            Me.Row = row
            Me.Value = value
        End Sub

        Public ReadOnly Property Row As BaseRow
        Public ReadOnly Property Value As Object
    End Class

    Public Class FocusedRowChangedEventArgs
        Inherits EventArgs

        Public Sub New(ByVal row As BaseRow)
            Me.Row = row
        End Sub

        Public ReadOnly Property Row As BaseRow
    End Class

End Namespace
