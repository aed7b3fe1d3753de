' Stand-in for LLBLGen Pro's dynamic query engines: DynamicQueryEngineBase and the Firebird engine
' (SD.LLBLGen.Pro.DQE.Firebird.DynamicQueryEngine). It writes the SELECT, INSERT, UPDATE and DELETE of one
' table for FirebirdClient, every value as a typed parameter, and reads the selected rows back.
Imports System.Linq
Imports FirebirdSql.Data.FirebirdClient
Imports SD.LLBLGen.Pro.ORMSupportClasses

Namespace SD.LLBLGen.Pro.ORMSupportClasses

    Public MustInherit Class DynamicQueryEngineBase
        ''' <summary>Seconds a generated command may run.</summary>
        Public Shared Property CommandTimeOut As Integer = 30

        Friend MustOverride Sub FillSelect(command As IDbCommand, columns As IFieldPersistenceInfo(), filter As IPredicate, maxNumberOfItemsToReturn As Long)
        Friend MustOverride Sub FillInsert(command As IDbCommand, columns As IFieldPersistenceInfo(), values As Object())
        Friend MustOverride Sub FillUpdate(command As IDbCommand, columns As IFieldPersistenceInfo(), values As Object(), filter As IPredicate)
        Friend MustOverride Sub FillDelete(command As IDbCommand, tableName As String, filter As IPredicate)
        ''' <summary>Runs the command; one value per column for each row, Nothing for a null.</summary>
        Friend MustOverride Function ReadRows(command As IDbCommand, columns As IFieldPersistenceInfo()) As List(Of Object())
    End Class
End Namespace

Namespace SD.LLBLGen.Pro.DQE.Firebird

    Public Class DynamicQueryEngine
        Inherits DynamicQueryEngineBase

        Friend Overrides Sub FillSelect(command As IDbCommand, columns As IFieldPersistenceInfo(), filter As IPredicate, maxNumberOfItemsToReturn As Long)
            command.CommandText = "SELECT " & If(maxNumberOfItemsToReturn > 0, "FIRST " & maxNumberOfItemsToReturn & " ", "") &
                ColumnList(columns) & " FROM " & Quote(columns(0).SourceObjectName) & WhereClause(command, filter)
        End Sub

        Friend Overrides Sub FillInsert(command As IDbCommand, columns As IFieldPersistenceInfo(), values As Object())
            Dim parameters As String() = columns.Select(Function(c, i) AddParameter(command, c, values(i))).ToArray()
            command.CommandText = "INSERT INTO " & Quote(columns(0).SourceObjectName) & " (" & ColumnList(columns) & ") VALUES (" & String.Join(", ", parameters) & ")"
        End Sub

        Friend Overrides Sub FillUpdate(command As IDbCommand, columns As IFieldPersistenceInfo(), values As Object(), filter As IPredicate)
            Dim assignments As String() = columns.Select(Function(c, i) Quote(c.SourceColumnName) & " = " & AddParameter(command, c, values(i))).ToArray()
            command.CommandText = "UPDATE " & Quote(columns(0).SourceObjectName) & " SET " & String.Join(", ", assignments) & WhereClause(command, filter)
        End Sub

        Friend Overrides Sub FillDelete(command As IDbCommand, tableName As String, filter As IPredicate)
            command.CommandText = "DELETE FROM " & Quote(tableName) & WhereClause(command, filter)
        End Sub

        Friend Overrides Function ReadRows(command As IDbCommand, columns As IFieldPersistenceInfo()) As List(Of Object())
            Dim rows As New List(Of Object())
            Using reader As IDataReader = command.ExecuteReader()
                While reader.Read()
                    Dim values(columns.Length - 1) As Object
                    For i As Integer = 0 To columns.Length - 1
                        If Not reader.IsDBNull(i) Then values(i) = reader.GetValue(i)
                        ' CHAR columns come back padded with blanks; the entity gets back the value it stored.
                        If values(i) IsNot Nothing AndAlso columns(i).SourceColumnDbType = FbDbType.Char Then values(i) = CStr(values(i)).TrimEnd(" "c)
                    Next
                    rows.Add(values)
                End While
            End Using
            Return rows
        End Function

        Private Shared Function ColumnList(columns As IFieldPersistenceInfo()) As String
            Return String.Join(", ", columns.Select(Function(c) Quote(c.SourceColumnName)))
        End Function

        Private Shared Function WhereClause(command As IDbCommand, filter As IPredicate) As String
            Dim text As String = If(filter Is Nothing, "", Condition(command, filter))
            Return If(text = "", "", " WHERE " & text)
        End Function

        ''' <summary>A predicate expression joins its parts with AND (an empty one is no condition); a field compared with a value tests its column against a parameter.</summary>
        Private Shared Function Condition(command As IDbCommand, predicate As IPredicate) As String
            Dim expression As PredicateExpression = TryCast(predicate, PredicateExpression)
            If expression IsNot Nothing Then
                Dim parts As New List(Of String)
                For i As Integer = 0 To expression.Count - 1
                    Dim part As String = Condition(command, DirectCast(expression(i).Contents, IPredicate))
                    If part <> "" Then parts.Add(part)
                Next
                Return If(parts.Count = 0, "", "(" & String.Join(" AND ", parts) & ")")
            End If
            Dim compare As FieldCompareValuePredicate = TryCast(predicate, FieldCompareValuePredicate)
            ' Any predicate other than a predicate expression or a field-value comparison throws
            ' here. LLBLGen Pro's query engines, by contrast, turn every predicate type into SQL.
            If compare Is Nothing Then Throw New NotSupportedException(predicate.GetType().Name & " is not supported by this query engine.")
            ' The test is always equality, whatever operator the predicate was built with. LLBLGen
            ' Pro emits the comparison operator the predicate carries.
            Return Quote(compare.PersistenceInfo.SourceColumnName) & " = " & AddParameter(command, compare.PersistenceInfo, compare.Value)
        End Function

        Private Shared Function AddParameter(command As IDbCommand, column As IFieldPersistenceInfo, value As Object) As String
            Dim parameter As New FbParameter("@p" & command.Parameters.Count, CType(column.SourceColumnDbType, FbDbType))
            parameter.Value = If(value, DBNull.Value)
            command.Parameters.Add(parameter)
            Return parameter.ParameterName
        End Function

        Private Shared Function Quote(name As String) As String
            Return """" & name & """"
        End Function
    End Class
End Namespace
