Imports System
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Collections
Imports System.Collections.Generic
Imports System.Runtime.Serialization
Imports System.Data.SqlTypes

Imports SD.LLBLGen.Pro.ORMSupportClasses
Imports AlneLio.Rebrander.Data.HelperClasses
Imports AlneLio.Rebrander.Data.FactoryClasses
Imports AlneLio.Rebrander.Data.RelationClasses
Imports AlneLio.Rebrander.Data.EntityClasses

Namespace TypedListClasses
	''' <summary>Typed datatable for the entity 'Software'. </summary>
	<Serializable()> _
	<DesignerCategory("Code")> _
	<ToolboxItem(True)> _
	<DesignTimeVisible(True)> _
	Public Class SoftwareTypedList
		Inherits TypedListBase2
		Implements IEnumerable, ITypedListLgp2

	#Region "DataTable column declarations"

		Private _columnSoftwareid As DataColumn
		Private _columnSoftwarename As DataColumn
		Private _columnSoftwareskin As DataColumn
		Private _columnMainwebsite As DataColumn
		Private _columnCompanyname As DataColumn
		Private _columnCompanycontact As DataColumn
		Private _columnHelpurl As DataColumn
		Private _columnUpdateurl As DataColumn
		Private _columnComments As DataColumn

		''' <summary>
		''' This is built once per instance by BuildResultset and handed out as is, so a caller's
		''' changes to it affect later fetches on this list.
		''' </summary>
		Private _fields As ResultsetFields
		Private _filterBucket As IRelationPredicateBucket

	#End Region

	#Region "Custom Property Hashtables"

		''' <summary>
		''' These are shared, one pair for the whole type, and filled once by the shared
		''' constructor.
		''' </summary>
		Private Shared _customProperties As Hashtable
		Private Shared _fieldsCustomProperties As Hashtable

	#End Region

		''' <summary>
		''' This must equal the number of DefineField calls in BuildResultset and the columns added
		''' in InitClass: 9 fields at indexes 0 to 8.
		''' </summary>
		Private Const AmountOfFields As Integer = 9
	
		''' <summary>Static CTor for setting up custom property hashtables.</summary>
		Shared Sub New()
			' This runs once before any instance exists, so CustomProperties and
			' FieldsCustomProperties are never Nothing when read.
			SetupCustomPropertyHashtables()
		End Sub

		''' <summary>CTor.</summary>
		Public Sub New()
			MyBase.New("Software")
			InitClass(false)
		End Sub

		''' <summary>CTor.</summary>
		''' <param name="obeyWeakRelations">Indicates whether weak relations should be obeyed by the TypedList.</param>
		Public Sub New(ByVal obeyWeakRelations As Boolean)
			MyBase.New("Software")
			' The flag is stored in InitClass before BuildRelationSet copies it into the relation
			' bucket.
			InitClass(obeyWeakRelations)
		End Sub

		''' <summary>CTor</summary>
		''' <param name="info"></param>
		''' <param name="context"></param>
		Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
			MyBase.New(info, context)
			' The deserialized table already carries its columns, so only the column members and
			' the resultset are rebuilt here. Calling InitClass would add the columns a second
			' time.
			If (SerializationHelper.Optimization = SerializationOptimization.None) Then
				InitMembers()
				BuildResultset()
			End If
		End Sub

	#Region "TypedList interface implementation"

		''' <summary>Returns the fields used for the resultset</summary>
		''' <returns>The resultset fields.</returns>
		Public Function GetFieldsInfo() As IEntityFields2 Implements ITypedListLgp2.GetFieldsInfo
			' This returns the same ResultsetFields instance on every call, not a copy.
			Return _fields
		End Function

		''' <summary>Returns the set of relations necessary to produce the resultset</summary>
		''' <returns>The set of relations necessary for the resultset. </returns>
		Public Function GetRelationInfo() As IRelationPredicateBucket Implements ITypedListLgp2.GetRelationInfo
			' Each call replaces _filterBucket with a new, empty bucket. Predicates a caller added
			' to an earlier bucket therefore do not carry into the next fetch.
			_filterBucket = New RelationPredicateBucket()
			BuildRelationSet()
			Return _filterBucket
		End Function

		''' <summary>Returns the enumerator for this typedlist</summary>
		''' <returns>IEnumerator object</returns>		
	    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
			' Each enumerated item is a SoftwareRow, because NewRowFromBuilder creates every row
			' of this table.
			Return Rows.GetEnumerator()
		End Function

		'''<summary>Retrieves all rows of this typed list.</summary>
		'''<returns>An array of SoftwareRow objects</returns>
		Public Shadows Function [Select]() As SoftwareRow()
			' The cast holds because GetRowType reports SoftwareRow, which types the array the
			' base Select returns. If GetRowType returned a wider type, the cast would throw.
			Return DirectCast(MyBase.[Select](), SoftwareRow())
		End Function

		'''<summary>Retrieves all rows matching the filterexpression specified. </summary>
		'''<param name="filterExpression">Criteria which rows should match</param>
		'''<returns>An array of SoftwareRow objects</returns>
		Public Shadows Function [Select](filterExpression As String) As SoftwareRow()
			Return DirectCast(MyBase.[Select](filterExpression), SoftwareRow())
		End Function

		'''<summary>Retrieves all rows matching the filterexpression specified and sorted as specified. </summary>
		'''<param name="filterExpression">Criteria which rows should match</param>
		'''<param name="sort">Sort expression which describes the sort order of the returned array of rows</param>
		'''<returns>An array of SoftwareRow objects</returns>
		Public Shadows Function [Select](filterExpression As String, sort As String) As SoftwareRow()
			Return DirectCast(MyBase.[Select](filterExpression, sort), SoftwareRow())
		End Function

		'''<summary>Retrieves all rows matching the filterexpression specified and sorted as specified. </summary>
		'''<param name="filterExpression">Criteria which rows should match</param>
		'''<param name="sort">Sort expression which describes the sort order of the returned array of rows</param>
		'''<param name="recordStates">One or more DataViewRowState values combined that specify the states that the selected rows must be in.</param>
		'''<returns>An array of SoftwareRow objects</returns>
		Public Shadows Function [Select](filterExpression As String, sort As String, recordStates As DataViewRowState) As SoftwareRow()
			Return DirectCast(MyBase.[Select](filterExpression, sort, recordStates), SoftwareRow())
		End Function

	#End Region

	#Region "IType Member"

		''' <summary>Creates and returns a new DataRow object</summary>
		''' <param name="rowBuilder">An instance of a DataRowBuilder object</param>
		''' <returns>A new SoftwareRow object.</returns>
    	Protected Overrides Function NewRowFromBuilder(rowBuilder As DataRowBuilder) As DataRow
			' Every row of this table is created here. That is what the row casts in Item and
			' Select rely on.
			Return New SoftwareRow(rowBuilder)
		End Function

	#End Region

	#Region "Private methods"

		''' <summary>Builds the relation set for this typed list.</summary>
		Private Sub BuildRelationSet()
			' The list covers one entity, so no relations are added. Only the weak-relations flag
			' is copied, and OnRelationSetBuilt is the place to add joins.
			_filterBucket.Relations.ObeyWeakRelations = MyBase.ObeyWeakRelations
			Me.OnRelationSetBuilt(_filterBucket.Relations)
		End Sub

		''' <summary>Builds the resultset fields for this typed list.</summary>
		Private Sub BuildResultset()
			_fields = New ResultsetFields(AmountOfFields)
			' Indexes must run 0 to AmountOfFields - 1 without gaps. Each alias must equal a
			' column name added in InitClass.
			_fields.DefineField(SoftwareFields.Softwareid, 0, "Softwareid", "", AggregateFunction.None)
			_fields.DefineField(SoftwareFields.Softwarename, 1, "Softwarename", "", AggregateFunction.None)
			_fields.DefineField(SoftwareFields.Softwareskin, 2, "Softwareskin", "", AggregateFunction.None)
			_fields.DefineField(SoftwareFields.Mainwebsite, 3, "Mainwebsite", "", AggregateFunction.None)
			_fields.DefineField(SoftwareFields.Companyname, 4, "Companyname", "", AggregateFunction.None)
			_fields.DefineField(SoftwareFields.Companycontact, 5, "Companycontact", "", AggregateFunction.None)
			_fields.DefineField(SoftwareFields.Helpurl, 6, "Helpurl", "", AggregateFunction.None)
			_fields.DefineField(SoftwareFields.Updateurl, 7, "Updateurl", "", AggregateFunction.None)
			_fields.DefineField(SoftwareFields.Comments, 8, "Comments", "", AggregateFunction.None)
			OnResultsetBuilt(_fields)
		End Sub

		''' <summary>Initializes the columns, the resultset and the relation set.</summary>
		''' <param name="obeyWeakRelations">Indicates whether weak relations should be obeyed by the TypedList.</param>
		Protected Overrides Sub InitClass(ByVal obeyWeakRelations As Boolean)
			Me.TableName = "Software"
			' This must be set before BuildRelationSet below, which copies it into the bucket.
			MyBase.ObeyWeakRelations = obeyWeakRelations

			' The column type is String, and the row properties cast to String. The column types
			' here and the row casts must change together.
			_columnSoftwareid = New DataColumn("Softwareid", GetType(String), Nothing, MappingType.Element)
			' Every column is read-only. Once a row belongs to the table, the row setters and
			' SetXxxNull methods throw ReadOnlyException.
			_columnSoftwareid.ReadOnly = True
			_columnSoftwareid.Caption = "Softwareid"
			Me.Columns.Add(_columnSoftwareid)

			_columnSoftwarename = New DataColumn("Softwarename", GetType(String), Nothing, MappingType.Element)
			_columnSoftwarename.ReadOnly = True
			_columnSoftwarename.Caption = "Softwarename"
			Me.Columns.Add(_columnSoftwarename)

			_columnSoftwareskin = New DataColumn("Softwareskin", GetType(String), Nothing, MappingType.Element)
			_columnSoftwareskin.ReadOnly = True
			_columnSoftwareskin.Caption = "Softwareskin"
			Me.Columns.Add(_columnSoftwareskin)

			_columnMainwebsite = New DataColumn("Mainwebsite", GetType(String), Nothing, MappingType.Element)
			_columnMainwebsite.ReadOnly = True
			_columnMainwebsite.Caption = "Mainwebsite"
			Me.Columns.Add(_columnMainwebsite)

			_columnCompanyname = New DataColumn("Companyname", GetType(String), Nothing, MappingType.Element)
			_columnCompanyname.ReadOnly = True
			_columnCompanyname.Caption = "Companyname"
			Me.Columns.Add(_columnCompanyname)

			_columnCompanycontact = New DataColumn("Companycontact", GetType(String), Nothing, MappingType.Element)
			_columnCompanycontact.ReadOnly = True
			_columnCompanycontact.Caption = "Companycontact"
			Me.Columns.Add(_columnCompanycontact)

			_columnHelpurl = New DataColumn("Helpurl", GetType(String), Nothing, MappingType.Element)
			_columnHelpurl.ReadOnly = True
			_columnHelpurl.Caption = "Helpurl"
			Me.Columns.Add(_columnHelpurl)

			_columnUpdateurl = New DataColumn("Updateurl", GetType(String), Nothing, MappingType.Element)
			_columnUpdateurl.ReadOnly = True
			_columnUpdateurl.Caption = "Updateurl"
			Me.Columns.Add(_columnUpdateurl)

			_columnComments = New DataColumn("Comments", GetType(String), Nothing, MappingType.Element)
			_columnComments.ReadOnly = True
			_columnComments.Caption = "Comments"
			Me.Columns.Add(_columnComments)

			' Columns are added first, then the resultset and the relation bucket are built.
			' OnInitialized runs last, so the hook sees a complete table.
			BuildResultset()
			_filterBucket = New RelationPredicateBucket()
			BuildRelationSet()
			Me.OnInitialized()
		End Sub

		''' <summary>Initializes the column members from the existing columns.</summary>
		Private Sub InitMembers()
			' Columns are looked up by name, and the indexer returns Nothing for an unknown name.
			' A column renamed in InitClass must be renamed here too, or row properties will fail
			' on a missing column.
			_columnSoftwareid = Me.Columns("Softwareid")
			_columnSoftwarename = Me.Columns("Softwarename")
			_columnSoftwareskin = Me.Columns("Softwareskin")
			_columnMainwebsite = Me.Columns("Mainwebsite")
			_columnCompanyname = Me.Columns("Companyname")
			_columnCompanycontact = Me.Columns("Companycontact")
			_columnHelpurl = Me.Columns("Helpurl")
			_columnUpdateurl = Me.Columns("Updateurl")
			_columnComments = Me.Columns("Comments")
			Me.OnInitialized()
		End Sub

		''' <summary>Sets up the custom property hashtables.</summary>
		Private Shared Sub SetupCustomPropertyHashtables()
			' Hashtable.Add throws on a duplicate key, so each field name may appear only once.
			' Each field gets its own empty table.
			_customProperties = New Hashtable()
			_fieldsCustomProperties = New Hashtable()

			Dim fieldHashtable As Hashtable = Nothing
			fieldHashtable = New Hashtable()
			_fieldsCustomProperties.Add("Softwareid", fieldHashtable)
			fieldHashtable = New Hashtable()
			_fieldsCustomProperties.Add("Softwarename", fieldHashtable)
			fieldHashtable = New Hashtable()
			_fieldsCustomProperties.Add("Softwareskin", fieldHashtable)
			fieldHashtable = New Hashtable()
			_fieldsCustomProperties.Add("Mainwebsite", fieldHashtable)
			fieldHashtable = New Hashtable()
			_fieldsCustomProperties.Add("Companyname", fieldHashtable)
			fieldHashtable = New Hashtable()
			_fieldsCustomProperties.Add("Companycontact", fieldHashtable)
			fieldHashtable = New Hashtable()
			_fieldsCustomProperties.Add("Helpurl", fieldHashtable)
			fieldHashtable = New Hashtable()
			_fieldsCustomProperties.Add("Updateurl", fieldHashtable)
			fieldHashtable = New Hashtable()
			_fieldsCustomProperties.Add("Comments", fieldHashtable)
		End Sub

		''' <summary>Returns the type of the rows of this typed list.</summary>
		Protected Overrides Function GetRowType() As Type
			Return GetType(SoftwareRow)
		End Function

		''' <summary>Clones this typed list.</summary>
		Public Overrides Function Clone() As DataTable
			' InitMembers rebinds the clone's column members to the clone's own Columns
			' collection, so its rows resolve columns of the clone.
			Dim cloneToReturn As SoftwareTypedList = DirectCast(MyBase.Clone(), SoftwareTypedList)
			cloneToReturn.InitMembers()
			Return cloneToReturn
		End Function

		''' <summary>Creates a new instance of this typed list.</summary>
		Protected Overrides Function CreateInstance() As DataTable
			' This must return a SoftwareTypedList, or the DirectCast in Clone throws
			' InvalidCastException.
			Return New SoftwareTypedList()
		End Function

	#End Region

	#Region "Class Property Declarations"


    	''' <summary>Returns the column object belonging to the TypedList field SoftwareTypedList.Softwareid </summary>
		Friend ReadOnly Property SoftwareidColumn() As DataColumn
			Get
				Return _columnSoftwareid
			End Get
		End Property
		''' <summary>Returns the column object belonging to the TypedList field SoftwareTypedList.Softwarename </summary>
		Friend ReadOnly Property SoftwarenameColumn() As DataColumn
			Get
				Return _columnSoftwarename
			End Get
		End Property
		''' <summary>Returns the column object belonging to the TypedList field SoftwareTypedList.Softwareskin </summary>
		Friend ReadOnly Property SoftwareskinColumn() As DataColumn
			Get
				Return _columnSoftwareskin
			End Get
		End Property
		''' <summary>Returns the column object belonging to the TypedList field SoftwareTypedList.Mainwebsite </summary>
		Friend ReadOnly Property MainwebsiteColumn() As DataColumn
			Get
				Return _columnMainwebsite
			End Get
		End Property
		''' <summary>Returns the column object belonging to the TypedList field SoftwareTypedList.Companyname </summary>
		Friend ReadOnly Property CompanynameColumn() As DataColumn
			Get
				Return _columnCompanyname
			End Get
		End Property
		''' <summary>Returns the column object belonging to the TypedList field SoftwareTypedList.Companycontact </summary>
		Friend ReadOnly Property CompanycontactColumn() As DataColumn
			Get
				Return _columnCompanycontact
			End Get
		End Property
		''' <summary>Returns the column object belonging to the TypedList field SoftwareTypedList.Helpurl </summary>
		Friend ReadOnly Property HelpurlColumn() As DataColumn
			Get
				Return _columnHelpurl
			End Get
		End Property
		''' <summary>Returns the column object belonging to the TypedList field SoftwareTypedList.Updateurl </summary>
		Friend ReadOnly Property UpdateurlColumn() As DataColumn
			Get
				Return _columnUpdateurl
			End Get
		End Property
		''' <summary>Returns the column object belonging to the TypedList field SoftwareTypedList.Comments </summary>
		Friend ReadOnly Property CommentsColumn() As DataColumn
			Get
				Return _columnComments
			End Get
		End Property
		''' <summary>Returns the amount of rows in this TypedList</summary>
		<Browsable(False)> _
		Public Overrides ReadOnly Property Count() As Integer
			Get
				' This counts rows, not fields.
				return Rows.Count
			End Get
		End Property

		''' <summary>Returns the custom properties hashtable.</summary>
		Public Shared ReadOnly Property CustomProperties() As Hashtable
			Get
				return _customProperties
			End Get
		End Property

		''' <summary>Returns the custom properties hashtable for this specific typed list instance.</summary>
		<Browsable(False)> _
		Public Overridable ReadOnly Property CustomPropertiesOfType() As Hashtable
			Get
				' All instances return the same shared table, so an entry added through one
				' instance is seen by every instance.
				return CustomProperties
			End Get
		End Property		
		
		''' <summary>Returns the fields custom properties hashtable.</summary>
		Public Shared ReadOnly Property FieldsCustomProperties() As Hashtable
			Get
				return _fieldsCustomProperties
			End Get
		End Property

		''' <summary>Returns the fields custom properties hashtable for this specific typed list instance.</summary>
		<Browsable(False)> _
		Public Overridable ReadOnly Property FieldsCustomPropertiesOfType() As Hashtable
			Get
				' All instances return the same shared table, so an entry added through one
				' instance is seen by every instance.
				return FieldsCustomProperties
			End Get
		End Property
		''' <summary> Gets SoftwareRow object at indexer position index</summary>
		Default Public ReadOnly Property Item(ByVal index As Integer) As SoftwareRow
			Get
				' An index outside 0 to Count - 1 throws from the Rows collection.
				Return DirectCast(Rows(index), SoftwareRow)
			End Get
		End Property
	#End Region

	#Region "Custom TypedList code"
	
		' __LLBLGENPRO_USER_CODE_REGION_START CustomTypedListCode
		' __LLBLGENPRO_USER_CODE_REGION_END

	#End Region

	#Region "Included Code"

	#End Region


	End Class


	''' <summary>Typed datarow for the typedlist class 'SoftwareTypedList'</summary>
	Public Class SoftwareRow 
		Inherits DataRow


		Private _parent As SoftwareTypedList

	
		''' <summary>CTor</summary>
		''' <param name="rowBuilder">the rowbuilder object to build this row</param>
		Protected Friend Sub New(ByVal rowBuilder As DataRowBuilder)
			MyBase.New(rowBuilder)

			' The row caches its table as SoftwareTypedList. All row properties read columns
			' through the parent's column members, so those members must be set before rows are
			' read.
			_parent = CType(Me.Table, SoftwareTypedList)
		End Sub
			
		#Region "Class Property Declarations"
		''' <summary>Gets or sets the Softwareid field. </summary>
		Public Property Softwareid As System.String
			Get
				' A NULL value returns the String type default instead of failing the cast on
				' DBNull. Use IsSoftwareidNull to tell a NULL from a stored value.
				If IsSoftwareidNull() Then
					Return CType(TypeDefaultValue.GetDefaultValue(GetType(String)),String)
				Else
					Return CType(Me(_parent.SoftwareidColumn),String)
				End If
			End Get
			Set
				Me(_parent.SoftwareidColumn) = value
			End Set
		End Property

		''' <summary>Returns true if the Softwareid field is NULL, false otherwise</summary>
		Public Function IsSoftwareidNull() As Boolean
			Return IsNull(_parent.SoftwareidColumn)
		End Function

		''' <summary>Sets the Softwareid field to NULL</summary>
		Public Sub SetSoftwareidNull() 
			' Convert.DBNull is DBNull.Value, so this stores a database NULL rather than an empty
			' string.
			Me(_parent.SoftwareidColumn) = System.Convert.DBNull
		End Sub

		''' <summary>Gets or sets the Softwarename field. </summary>
		Public Property Softwarename As System.String
			Get
				If IsSoftwarenameNull() Then
					Return CType(TypeDefaultValue.GetDefaultValue(GetType(String)),String)
				Else
					Return CType(Me(_parent.SoftwarenameColumn),String)
				End If
			End Get
			Set
				Me(_parent.SoftwarenameColumn) = value
			End Set
		End Property

		''' <summary>Returns true if the Softwarename field is NULL, false otherwise</summary>
		Public Function IsSoftwarenameNull() As Boolean
			Return IsNull(_parent.SoftwarenameColumn)
		End Function

		''' <summary>Sets the Softwarename field to NULL</summary>
		Public Sub SetSoftwarenameNull() 
			Me(_parent.SoftwarenameColumn) = System.Convert.DBNull
		End Sub

		''' <summary>Gets or sets the Softwareskin field. </summary>
		Public Property Softwareskin As System.String
			Get
				If IsSoftwareskinNull() Then
					Return CType(TypeDefaultValue.GetDefaultValue(GetType(String)),String)
				Else
					Return CType(Me(_parent.SoftwareskinColumn),String)
				End If
			End Get
			Set
				Me(_parent.SoftwareskinColumn) = value
			End Set
		End Property

		''' <summary>Returns true if the Softwareskin field is NULL, false otherwise</summary>
		Public Function IsSoftwareskinNull() As Boolean
			Return IsNull(_parent.SoftwareskinColumn)
		End Function

		''' <summary>Sets the Softwareskin field to NULL</summary>
		Public Sub SetSoftwareskinNull() 
			Me(_parent.SoftwareskinColumn) = System.Convert.DBNull
		End Sub

		''' <summary>Gets or sets the Mainwebsite field. </summary>
		Public Property Mainwebsite As System.String
			Get
				If IsMainwebsiteNull() Then
					Return CType(TypeDefaultValue.GetDefaultValue(GetType(String)),String)
				Else
					Return CType(Me(_parent.MainwebsiteColumn),String)
				End If
			End Get
			Set
				Me(_parent.MainwebsiteColumn) = value
			End Set
		End Property

		''' <summary>Returns true if the Mainwebsite field is NULL, false otherwise</summary>
		Public Function IsMainwebsiteNull() As Boolean
			Return IsNull(_parent.MainwebsiteColumn)
		End Function

		''' <summary>Sets the Mainwebsite field to NULL</summary>
		Public Sub SetMainwebsiteNull() 
			Me(_parent.MainwebsiteColumn) = System.Convert.DBNull
		End Sub

		''' <summary>Gets or sets the Companyname field. </summary>
		Public Property Companyname As System.String
			Get
				If IsCompanynameNull() Then
					Return CType(TypeDefaultValue.GetDefaultValue(GetType(String)),String)
				Else
					Return CType(Me(_parent.CompanynameColumn),String)
				End If
			End Get
			Set
				Me(_parent.CompanynameColumn) = value
			End Set
		End Property

		''' <summary>Returns true if the Companyname field is NULL, false otherwise</summary>
		Public Function IsCompanynameNull() As Boolean
			Return IsNull(_parent.CompanynameColumn)
		End Function

		''' <summary>Sets the Companyname field to NULL</summary>
		Public Sub SetCompanynameNull() 
			Me(_parent.CompanynameColumn) = System.Convert.DBNull
		End Sub

		''' <summary>Gets or sets the Companycontact field. </summary>
		Public Property Companycontact As System.String
			Get
				If IsCompanycontactNull() Then
					Return CType(TypeDefaultValue.GetDefaultValue(GetType(String)),String)
				Else
					Return CType(Me(_parent.CompanycontactColumn),String)
				End If
			End Get
			Set
				Me(_parent.CompanycontactColumn) = value
			End Set
		End Property

		''' <summary>Returns true if the Companycontact field is NULL, false otherwise</summary>
		Public Function IsCompanycontactNull() As Boolean
			Return IsNull(_parent.CompanycontactColumn)
		End Function

		''' <summary>Sets the Companycontact field to NULL</summary>
		Public Sub SetCompanycontactNull() 
			Me(_parent.CompanycontactColumn) = System.Convert.DBNull
		End Sub

		''' <summary>Gets or sets the Helpurl field. </summary>
		Public Property Helpurl As System.String
			Get
				If IsHelpurlNull() Then
					Return CType(TypeDefaultValue.GetDefaultValue(GetType(String)),String)
				Else
					Return CType(Me(_parent.HelpurlColumn),String)
				End If
			End Get
			Set
				Me(_parent.HelpurlColumn) = value
			End Set
		End Property

		''' <summary>Returns true if the Helpurl field is NULL, false otherwise</summary>
		Public Function IsHelpurlNull() As Boolean
			Return IsNull(_parent.HelpurlColumn)
		End Function

		''' <summary>Sets the Helpurl field to NULL</summary>
		Public Sub SetHelpurlNull() 
			Me(_parent.HelpurlColumn) = System.Convert.DBNull
		End Sub

		''' <summary>Gets or sets the Updateurl field. </summary>
		Public Property Updateurl As System.String
			Get
				If IsUpdateurlNull() Then
					Return CType(TypeDefaultValue.GetDefaultValue(GetType(String)),String)
				Else
					Return CType(Me(_parent.UpdateurlColumn),String)
				End If
			End Get
			Set
				Me(_parent.UpdateurlColumn) = value
			End Set
		End Property

		''' <summary>Returns true if the Updateurl field is NULL, false otherwise</summary>
		Public Function IsUpdateurlNull() As Boolean
			Return IsNull(_parent.UpdateurlColumn)
		End Function

		''' <summary>Sets the Updateurl field to NULL</summary>
		Public Sub SetUpdateurlNull() 
			Me(_parent.UpdateurlColumn) = System.Convert.DBNull
		End Sub

		''' <summary>Gets or sets the Comments field. </summary>
		Public Property Comments As System.String
			Get
				If IsCommentsNull() Then
					Return CType(TypeDefaultValue.GetDefaultValue(GetType(String)),String)
				Else
					Return CType(Me(_parent.CommentsColumn),String)
				End If
			End Get
			Set
				Me(_parent.CommentsColumn) = value
			End Set
		End Property

		''' <summary>Returns true if the Comments field is NULL, false otherwise</summary>
		Public Function IsCommentsNull() As Boolean
			Return IsNull(_parent.CommentsColumn)
		End Function

		''' <summary>Sets the Comments field to NULL</summary>
		Public Sub SetCommentsNull() 
			Me(_parent.CommentsColumn) = System.Convert.DBNull
		End Sub


		#End Region

	End Class
	
	#Region "Custom Typed List Row code"

	' __LLBLGENPRO_USER_CODE_REGION_START CustomTypedListRowCode
	' __LLBLGENPRO_USER_CODE_REGION_END

	#End Region
End Namespace

Namespace TypedListClasses 
	#Region "Included code"

	#End Region

End Namespace
