' Declares the entity collection types, one untyped and one typed by TEntity; both pass every
' constructor argument straight to the LLBLGen base classes.
Option Strict Off
Option Explicit On
Imports SD.LLBLGen.Pro.ORMSupportClasses


Namespace HelperClasses
	''' <summary>
	''' Non-generic entity collection.
	''' </summary>
	<Serializable()>  _
	Public Class EntityCollection
		Inherits EntityCollectionNonGeneric
		
		Public Sub New()
			MyBase.New()
		End Sub

		Public Sub New(ByVal entityFactoryToUse As IEntityFactory2)
			MyBase.New(entityFactoryToUse)
		End Sub

		''' <summary>
		''' Being Private is enough here, because deserialization finds this constructor through
		''' reflection.
		''' </summary>
		Private Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
			MyBase.New(info, context)
		End Sub
	End Class
	
	''' <summary>
	''' Generic type safe implementation of EntityCollectionBase2. 
	''' </summary>
	<Serializable()> _
	Public Class EntityCollection(Of TEntity As {EntityBase2, IEntity2})
		Inherits EntityCollectionBase2(Of TEntity)

		Public Sub New()
			' The cast picks the factory overload, because a bare Nothing would match both the
			' factory and the IList constructors.
			MyBase.New(CType(Nothing, IEntityFactory2))
		End Sub

		Public Sub New(ByVal entityFactoryToUse As IEntityFactory2)
			MyBase.New(entityFactoryToUse)
		End Sub

		Public Sub New(ByVal initialContents As IList(Of TEntity))
			MyBase.New(initialContents)
		End Sub

		Public Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
			MyBase.New(info, context)
		End Sub
	End Class
End Namespace
