''' <summary>
''' The typed DataSet that holds the color schemes of the selected product version while they are
''' edited. Its one table, ColorScheme, has a row for each scheme and a column for each value that
''' ReadColorSchemes reads.
''' </summary>
Public Class XMLSchemaColor
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Creates the one ColorScheme table and registers it in Tables, so the same object is reached
    ''' through ColorScheme or through Tables by the name "ColorScheme", and calls on the whole
    ''' DataSet such as ReadXml, WriteXml or Clear act on it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ColorScheme = New ColorSchemeDataTable()
        Tables.Add(ColorScheme)
    End Sub

    ''' <summary>
    ''' Set only in the constructor, so it always refers to the table that Tables holds. To empty
    ''' it, clear its rows; the property itself cannot be replaced.
    ''' </summary>
    Public ReadOnly Property ColorScheme As ColorSchemeDataTable

    ''' <summary>
    ''' A typed table whose rows are ColorSchemeRow objects. For Each over the table itself walks
    ''' its rows through the IEnumerable implementation below.
    ''' </summary>
    Public Class ColorSchemeDataTable
        Inherits System.Data.DataTable
        Implements IEnumerable

        Public Sub New()
            ' "ColorScheme" is the key under which the DataSet holds this table, and the element
            ' name that its rows take in the DataSet's XML.
            MyBase.New("ColorScheme")
            ' There is one column for each property of ColorSchemeRow, named and typed as the
            ' property. Defaults of 0 and "" let a scheme that has only its name be saved.
            For Each piColumn As System.Reflection.PropertyInfo In GetType(ColorSchemeRow).GetProperties(System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.DeclaredOnly)
                ' Only Public instance properties declared on ColorSchemeRow itself become
                ' columns. DeclaredOnly keeps out inherited DataRow members such as Table,
                ' RowState and ItemArray, and a Friend or Shared property added there gets no
                ' column. For example, colSchemeName yields a String column defaulting to "" and
                ' col3DThickLine an Integer column defaulting to 0, so a fresh row reads 0 from
                ' col3DThickLine instead of failing on DBNull.
                Columns.Add(piColumn.Name, piColumn.PropertyType).DefaultValue = If(piColumn.PropertyType Is GetType(String), CObj(""), CObj(0))
            Next
        End Sub

        ''' <summary>
        ''' Shadows DataTable.NewRow to hand back the typed row. The cast holds because every row
        ''' the table builds comes from NewRowFromBuilder. The row is detached and carries the
        ''' column defaults; it joins the table only through Rows.Add.
        ''' </summary>
        Public Shadows Function NewRow() As ColorSchemeRow
            Return CType(MyBase.NewRow(), ColorSchemeRow)
        End Function

        ''' <summary>
        ''' DataTable calls this for each row it makes, whether through NewRow, Rows.Add with values
        ''' or loading data. That is what makes every row in Rows a ColorSchemeRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New ColorSchemeRow(builder)
        End Function

        ''' <summary>
        ''' Reports the same type that NewRowFromBuilder creates, so arrays of rows that the table
        ''' builds, such as those from Select, can be of that type.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ColorSchemeRow)
        End Function

        ''' <summary>
        ''' Enumerates Rows in collection order. Rows deleted but not yet accepted are still in
        ''' Rows, and reading any property of such a row throws, so a loop that reads the values
        ''' must skip rows whose RowState is Deleted.
        ''' </summary>
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Rows.GetEnumerator()
        End Function
    End Class

    ''' <summary>
    ''' Each property maps to the column of the same name. Its string key must stay equal to the
    ''' property name, because the columns take their names from the properties by reflection.
    ''' Renaming one without the other makes the indexer throw ArgumentException for an unknown
    ''' column.
    ''' </summary>
    Public Class ColorSchemeRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' Friend, so code outside this assembly cannot construct rows directly; rows come from the
        ''' table's builder.
        ''' </summary>
        Friend Sub New(ByVal builder As System.Data.DataRowBuilder)
            MyBase.New(builder)
        End Sub

        ''' <summary>
        ''' The scheme's name. The table has no primary key or unique constraint, so two rows can
        ''' hold the same name, and any uniqueness must be checked by the caller. The getter's CStr
        ''' throws on DBNull, which the "" default and the setter's If keep out unless DBNull is
        ''' written through the indexer directly.
        ''' </summary>
        Public Property colSchemeName As String
            Get
                Return CStr(Me("colSchemeName"))
            End Get
            Set(ByVal value As String)
                ' A registry value that is absent arrives as Nothing and is kept as "".
                Me("colSchemeName") = If(value, "")
            End Set
        End Property

        ''' <summary>
        ''' Every Integer property follows this pattern: the setter boxes the value into the Integer
        ''' column and the getter unboxes it with CInt. A new row reads 0 here from the column
        ''' default until a value is set.
        ''' </summary>
        Public Property col2DBottomScreenColor As Integer
            Get
                Return CInt(Me("col2DBottomScreenColor"))
            End Get
            Set(ByVal value As Integer)
                Me("col2DBottomScreenColor") = value
            End Set
        End Property

        Public Property col2DHighlightColor As Integer
            Get
                Return CInt(Me("col2DHighlightColor"))
            End Get
            Set(ByVal value As Integer)
                Me("col2DHighlightColor") = value
            End Set
        End Property

        Public Property col2DPrimarySelectColor As Integer
            Get
                Return CInt(Me("col2DPrimarySelectColor"))
            End Get
            Set(ByVal value As Integer)
                Me("col2DPrimarySelectColor") = value
            End Set
        End Property

        Public Property col2DScreenColor As Integer
            Get
                Return CInt(Me("col2DScreenColor"))
            End Get
            Set(ByVal value As Integer)
                Me("col2DScreenColor") = value
            End Set
        End Property

        Public Property col2DSheetBorderColor As Integer
            Get
                Return CInt(Me("col2DSheetBorderColor"))
            End Get
            Set(ByVal value As Integer)
                Me("col2DSheetBorderColor") = value
            End Set
        End Property

        Public Property col2DSheetColor As Integer
            Get
                Return CInt(Me("col2DSheetColor"))
            End Get
            Set(ByVal value As Integer)
                Me("col2DSheetColor") = value
            End Set
        End Property

        Public Property col2DTopScreenColor As Integer
            Get
                Return CInt(Me("col2DTopScreenColor"))
            End Get
            Set(ByVal value As Integer)
                Me("col2DTopScreenColor") = value
            End Set
        End Property

        ''' <summary>
        ''' The two line properties are plain Integer columns like the color ones. Nothing in the
        ''' row interprets or range-checks them, so any Integer, negative included, is stored as
        ''' given.
        ''' </summary>
        Public Property col3DThickLine As Integer
            Get
                Return CInt(Me("col3DThickLine"))
            End Get
            Set(ByVal value As Integer)
                Me("col3DThickLine") = value
            End Set
        End Property

        Public Property col3DThinLine As Integer
            Get
                Return CInt(Me("col3DThinLine"))
            End Get
            Set(ByVal value As Integer)
                Me("col3DThinLine") = value
            End Set
        End Property

        ''' <summary>
        ''' As with every setter here, writing through the indexer on a row already in the table
        ''' fires the table's ColumnChanging and ColumnChanged events and moves an Unchanged row to
        ''' Modified.
        ''' </summary>
        Public Property colAddPreviewColor As Integer
            Get
                Return CInt(Me("colAddPreviewColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colAddPreviewColor") = value
            End Set
        End Property

        Public Property colBackgroundComponentColor As Integer
            Get
                Return CInt(Me("colBackgroundComponentColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colBackgroundComponentColor") = value
            End Set
        End Property

        Public Property colBBoxEdgeColor As Integer
            Get
                Return CInt(Me("colBBoxEdgeColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colBBoxEdgeColor") = value
            End Set
        End Property

        Public Property colBBoxShadedColor As Integer
            Get
                Return CInt(Me("colBBoxShadedColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colBBoxShadedColor") = value
            End Set
        End Property

        Public Property colBottomScreenColor As Integer
            Get
                Return CInt(Me("colBottomScreenColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colBottomScreenColor") = value
            End Set
        End Property

        Public Property colConstrainConstructionColor As Integer
            Get
                Return CInt(Me("colConstrainConstructionColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colConstrainConstructionColor") = value
            End Set
        End Property

        Public Property colConstrainCurveColor As Integer
            Get
                Return CInt(Me("colConstrainCurveColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colConstrainCurveColor") = value
            End Set
        End Property

        Public Property colCutPreviewColor As Integer
            Get
                Return CInt(Me("colCutPreviewColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colCutPreviewColor") = value
            End Set
        End Property

        Public Property colDimensionColor As Integer
            Get
                Return CInt(Me("colDimensionColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colDimensionColor") = value
            End Set
        End Property

        Public Property colDOFFixedColor As Integer
            Get
                Return CInt(Me("colDOFFixedColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colDOFFixedColor") = value
            End Set
        End Property

        ''' <summary>
        ''' The row keeps original and current versions of these values. After edits, RejectChanges
        ''' on the row or table restores the values held at the last AcceptChanges, or removes a row
        ''' added since then.
        ''' </summary>
        Public Property colDOFFreeColor As Integer
            Get
                Return CInt(Me("colDOFFreeColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colDOFFreeColor") = value
            End Set
        End Property

        Public Property colDrivenDimensionColor As Integer
            Get
                Return CInt(Me("colDrivenDimensionColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colDrivenDimensionColor") = value
            End Set
        End Property

        Public Property colEnabledInactiveComponentColor As Integer
            Get
                Return CInt(Me("colEnabledInactiveComponentColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colEnabledInactiveComponentColor") = value
            End Set
        End Property

        ''' <summary>
        ''' The second String column: because its type is String, the table constructor gives it a
        ''' default of "" rather than 0, so a row that never had a path set also reads "" here.
        ''' </summary>
        Public Property colEnvironmentTexturePath As String
            Get
                Return CStr(Me("colEnvironmentTexturePath"))
            End Get
            Set(ByVal value As String)
                ' A registry value that is absent arrives as Nothing and is kept as "".
                Me("colEnvironmentTexturePath") = If(value, "")
            End Set
        End Property

        Public Property colFullConstrainConstructionColor As Integer
            Get
                Return CInt(Me("colFullConstrainConstructionColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colFullConstrainConstructionColor") = value
            End Set
        End Property

        Public Property colFullConstrainCurveColor As Integer
            Get
                Return CInt(Me("colFullConstrainCurveColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colFullConstrainCurveColor") = value
            End Set
        End Property

        Public Property colGridColor As Integer
            Get
                Return CInt(Me("colGridColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colGridColor") = value
            End Set
        End Property

        Public Property colHighlightColor As Integer
            Get
                Return CInt(Me("colHighlightColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colHighlightColor") = value
            End Set
        End Property

        Public Property colIntersectPreviewColor As Integer
            Get
                Return CInt(Me("colIntersectPreviewColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colIntersectPreviewColor") = value
            End Set
        End Property

        Public Property colMeasureColor As Integer
            Get
                Return CInt(Me("colMeasureColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colMeasureColor") = value
            End Set
        End Property

        Public Property colOverConstrainConstructionColor As Integer
            Get
                Return CInt(Me("colOverConstrainConstructionColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colOverConstrainConstructionColor") = value
            End Set
        End Property

        Public Property colOverConstrainCurveColor As Integer
            Get
                Return CInt(Me("colOverConstrainCurveColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colOverConstrainCurveColor") = value
            End Set
        End Property

        Public Property colPrimarySelectColor As Integer
            Get
                Return CInt(Me("colPrimarySelectColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colPrimarySelectColor") = value
            End Set
        End Property

        Public Property colReferenceCurveColor As Integer
            Get
                Return CInt(Me("colReferenceCurveColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colReferenceCurveColor") = value
            End Set
        End Property

        Public Property colReticleColor As Integer
            Get
                Return CInt(Me("colReticleColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colReticleColor") = value
            End Set
        End Property

        Public Property colScreenColor As Integer
            Get
                Return CInt(Me("colScreenColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colScreenColor") = value
            End Set
        End Property

        Public Property colSecondarySelectColor As Integer
            Get
                Return CInt(Me("colSecondarySelectColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colSecondarySelectColor") = value
            End Set
        End Property

        Public Property colSickColor As Integer
            Get
                Return CInt(Me("colSickColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colSickColor") = value
            End Set
        End Property

        Public Property colSketchPreviewColor As Integer
            Get
                Return CInt(Me("colSketchPreviewColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colSketchPreviewColor") = value
            End Set
        End Property

        Public Property colTopScreenColor As Integer
            Get
                Return CInt(Me("colTopScreenColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colTopScreenColor") = value
            End Set
        End Property

        Public Property colTriadOriginColor As Integer
            Get
                Return CInt(Me("colTriadOriginColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colTriadOriginColor") = value
            End Set
        End Property

        Public Property colTriadUnselectableColor As Integer
            Get
                Return CInt(Me("colTriadUnselectableColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colTriadUnselectableColor") = value
            End Set
        End Property

        Public Property colTriadXColor As Integer
            Get
                Return CInt(Me("colTriadXColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colTriadXColor") = value
            End Set
        End Property

        Public Property colTriadYColor As Integer
            Get
                Return CInt(Me("colTriadYColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colTriadYColor") = value
            End Set
        End Property

        Public Property colTriadZColor As Integer
            Get
                Return CInt(Me("colTriadZColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colTriadZColor") = value
            End Set
        End Property

        Public Property colUnderConstrainConstructionColor As Integer
            Get
                Return CInt(Me("colUnderConstrainConstructionColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colUnderConstrainConstructionColor") = value
            End Set
        End Property

        Public Property colUnderConstrainCurveColor As Integer
            Get
                Return CInt(Me("colUnderConstrainCurveColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colUnderConstrainCurveColor") = value
            End Set
        End Property

        Public Property colWorkFeatureColor As Integer
            Get
                Return CInt(Me("colWorkFeatureColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colWorkFeatureColor") = value
            End Set
        End Property

        ''' <summary>
        ''' Columns are looked up here by name, never by position, so where a property sits in this
        ''' list does not change which column it reads or writes.
        ''' </summary>
        Public Property colInclusiveSelectionColor As Integer
            Get
                Return CInt(Me("colInclusiveSelectionColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colInclusiveSelectionColor") = value
            End Set
        End Property

        Public Property colExclusiveSelectionColor As Integer
            Get
                Return CInt(Me("colExclusiveSelectionColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colExclusiveSelectionColor") = value
            End Set
        End Property

        Public Property colWorkPlaneColor As Integer
            Get
                Return CInt(Me("colWorkPlaneColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colWorkPlaneColor") = value
            End Set
        End Property

        ''' <summary>
        ''' The last property. Adding another Public property with a getter and setter keyed by its
        ''' own name is enough for the table constructor to give it a column with the 0 or ""
        ''' default.
        ''' </summary>
        Public Property colWorkPlaneBackColor As Integer
            Get
                Return CInt(Me("colWorkPlaneBackColor"))
            End Get
            Set(ByVal value As Integer)
                Me("colWorkPlaneBackColor") = value
            End Set
        End Property
    End Class

End Class
