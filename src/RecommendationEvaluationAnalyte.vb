' Maps one row of the dbo.RecommendationEvaluationAnalyte table to an object that LINQ to SQL can
' load, track and save. Every mapped property follows the same steps: it compares the incoming
' value with its backing field and, only on a real change, raises PropertyChanging, writes the
' field, then raises PropertyChanged with the property name. UserID and RecommendationEvaluationID
' also serve as the foreign key to a RecommendationEvaluation. The RecommendationEvaluation
' property keeps those two fields, its own EntityRef and the parent's
' RecommendationEvaluationAnalytes collection in step. Once that reference is loaded or assigned,
' the key columns can change only through it.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel

''' <summary>
''' The Name must match the database table that LINQ to SQL builds its SELECT, INSERT, UPDATE and
''' DELETE statements against. Each ColumnAttribute below names a Storage field, so loading a row
''' writes those fields directly without running the setters or raising any events.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.RecommendationEvaluationAnalyte")>  _
Public Class RecommendationEvaluationAnalyte
	Implements INotifyPropertyChanging, INotifyPropertyChanged

#Region "Private Fields"
	''' <summary>
	''' These fields are reached by LINQ to SQL through the Storage strings in the attributes, so
	''' renaming one without changing the matching string breaks the mapping.
	''' </summary>
	Private _CentralRecommendationEvaluationAnalyteID As Int32
	Private _UserID As Int32
	Private _RecommendationEvaluationAnalyteID As Int32
	Private _RecommendationEvaluationID As Int32
	Private _AnalyteID As Int32
	Private _AnalyteSourceID As Int32
	Private _EvalModelIOModeID As Int32
	''' <summary>
	''' Nullable fields map to columns that allow NULL; Nothing here is saved as a database NULL,
	''' which is distinct from 0 or 0.0.
	''' </summary>
	Private _ActualAnalyteStatus As Nullable(Of Int32)
	Private _AnalyteResult As Nullable(Of Double)
	Private _ActualApplyAmount As Nullable(Of Double)
	Private _ActualComment As String
	Private _AdjustedAnalyteStatus As Nullable(Of Int32)
	Private _AdjustedApplyAmount As Nullable(Of Double)
	Private _AdjustedComment As String
	Private _UpdateVer As Binary
	''' <summary>
	''' The 2 and 3 variants repeat the Actual and Adjusted status, amount and comment triple with
	''' the same types and mapping as the unnumbered ones.
	''' </summary>
	Private _ActualAnalyteStatus2 As Nullable(Of Int32)
	Private _ActualAnalyteStatus3 As Nullable(Of Int32)
	Private _ActualApplyAmount2 As Nullable(Of Double)
	Private _ActualApplyAmount3 As Nullable(Of Double)
	Private _ActualComment2 As String
	Private _ActualComment3 As String
	Private _AdjustedAnalyteStatus2 As Nullable(Of Int32)
	Private _AdjustedAnalyteStatus3 As Nullable(Of Int32)
	Private _AdjustedApplyAmount2 As Nullable(Of Double)
	Private _AdjustedApplyAmount3 As Nullable(Of Double)
	Private _AdjustedComment2 As String
	Private _AdjustedComment3 As String
	''' <summary>
	''' The 4 and 5 variants have the same types again, but their attributes spell out NULL in the
	''' DbType.
	''' </summary>
	Private _ActualAnalyteStatus4 As Nullable(Of Int32)
	Private _ActualAnalyteStatus5 As Nullable(Of Int32)
	Private _ActualApplyAmount4 As Nullable(Of Double)
	Private _ActualApplyAmount5 As Nullable(Of Double)
	Private _ActualComment4 As String
	Private _ActualComment5 As String
	Private _AdjustedAnalyteStatus4 As Nullable(Of Int32)
	Private _AdjustedAnalyteStatus5 As Nullable(Of Int32)
	Private _AdjustedApplyAmount4 As Nullable(Of Double)
	Private _AdjustedApplyAmount5 As Nullable(Of Double)
	Private _AdjustedComment4 As String
	Private _AdjustedComment5 As String
	''' <summary>
	''' Starts with no entity and with HasLoadedOrAssignedValue False, which is what lets UserID and
	''' RecommendationEvaluationID be set freely until a parent is loaded or attached.
	''' </summary>
	Private _RecommendationEvaluation As EntityRef(Of RecommendationEvaluation)
#End Region

	Public Sub New()
		MyBase.New
		' Assigns the default EntityRef value explicitly, so the reference reports neither loaded
		' nor assigned until a parent is read or set.
		Me._RecommendationEvaluation = CType(Nothing, EntityRef(Of RecommendationEvaluation))
	End Sub

	''' <summary>
	''' The database generates this identity value, IsDbGenerated keeps it out of the INSERT, and
	''' AutoSync.OnInsert reads it back into the field after SubmitChanges inserts the row; as the
	''' primary key it identifies the object within the DataContext.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralRecommendationEvaluationAnalyteID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property CentralRecommendationEvaluationAnalyteID() As Int32
		Get
			Return Me._CentralRecommendationEvaluationAnalyteID
		End Get
		Set
			' Plain Int32 comparison, so writing the same number again, e.g. 7 over 7, raises
			' neither event.
			If ((Me._CentralRecommendationEvaluationAnalyteID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._CentralRecommendationEvaluationAnalyteID = value
				Me.SendPropertyChanged("CentralRecommendationEvaluationAnalyteID")
			End If
		End Set
	End Property

	''' <summary>
	''' First half of the two-column key (UserID, RecommendationEvaluationID) that the association
	''' at the end of the class matches against the parent's columns of the same names.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property UserID() As Int32
		Get
			Return Me._UserID
		End Get
		Set
			If ((Me._UserID = value)  _
						= false) Then
				' Once a parent has been loaded or assigned, the key must follow that parent, so a
				' direct change throws ForeignKeyReferenceAlreadyHasValueException; to move the
				' row, assign a different RecommendationEvaluation instead. The check comes after
				' the equality test, so rewriting the same value never throws.
				If Me._RecommendationEvaluation.HasLoadedOrAssignedValue Then
					Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
				End If
				Me.SendPropertyChanging
				Me._UserID = value
				Me.SendPropertyChanged("UserID")
			End If
		End Set
	End Property

	''' <summary>
	''' A non-key integer column, separate from the generated
	''' CentralRecommendationEvaluationAnalyteID; nothing in this class fills it in, so if it is
	''' never set it is saved as 0.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RecommendationEvaluationAnalyteID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property RecommendationEvaluationAnalyteID() As Int32
		Get
			Return Me._RecommendationEvaluationAnalyteID
		End Get
		Set
			If ((Me._RecommendationEvaluationAnalyteID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._RecommendationEvaluationAnalyteID = value
				Me.SendPropertyChanged("RecommendationEvaluationAnalyteID")
			End If
		End Set
	End Property

	''' <summary>
	''' Second half of the foreign key, guarded like UserID and overwritten by the
	''' RecommendationEvaluation setter whenever a parent is attached or detached.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RecommendationEvaluationID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property RecommendationEvaluationID() As Int32
		Get
			Return Me._RecommendationEvaluationID
		End Get
		Set
			If ((Me._RecommendationEvaluationID = value)  _
						= false) Then
				If Me._RecommendationEvaluation.HasLoadedOrAssignedValue Then
					Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException()
				End If
				Me.SendPropertyChanging
				Me._RecommendationEvaluationID = value
				Me.SendPropertyChanged("RecommendationEvaluationID")
			End If
		End Set
	End Property

	''' <summary>
	''' AnalyteID, AnalyteSourceID and EvalModelIOModeID are required integer columns with no
	''' association in this class, so their values are stored as given with no lookup against other
	''' tables here.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AnalyteID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property AnalyteID() As Int32
		Get
			Return Me._AnalyteID
		End Get
		Set
			If ((Me._AnalyteID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._AnalyteID = value
				Me.SendPropertyChanged("AnalyteID")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AnalyteSourceID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property AnalyteSourceID() As Int32
		Get
			Return Me._AnalyteSourceID
		End Get
		Set
			If ((Me._AnalyteSourceID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._AnalyteSourceID = value
				Me.SendPropertyChanged("AnalyteSourceID")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EvalModelIOModeID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property EvalModelIOModeID() As Int32
		Get
			Return Me._EvalModelIOModeID
		End Get
		Set
			If ((Me._EvalModelIOModeID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._EvalModelIOModeID = value
				Me.SendPropertyChanged("EvalModelIOModeID")
			End If
		End Set
	End Property

	''' <summary>
	''' UpdateCheck.Never keeps this column out of the WHERE clause LINQ to SQL builds for updates
	''' and deletes, leaving conflict detection to UpdateVer.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ActualAnalyteStatus", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property ActualAnalyteStatus() As Nullable(Of Int32)
		Get
			Return Me._ActualAnalyteStatus
		End Get
		Set
			' Nullable(Of T).Equals treats two Nothing values as equal and otherwise compares the
			' wrapped values, so Nothing to 3 or 3 to Nothing counts as a change while Nothing to
			' Nothing does not.
			If (Me._ActualAnalyteStatus.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._ActualAnalyteStatus = value
				Me.SendPropertyChanged("ActualAnalyteStatus")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AnalyteResult", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property AnalyteResult() As Nullable(Of Double)
		Get
			Return Me._AnalyteResult
		End Get
		Set
			' For doubles the comparison uses Double.Equals, so 2.5 over 2.5 raises nothing while
			' 2.5 over 2.50000001 is a change; NaN over NaN also counts as equal.
			If (Me._AnalyteResult.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._AnalyteResult = value
				Me.SendPropertyChanged("AnalyteResult")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ActualApplyAmount", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property ActualApplyAmount() As Nullable(Of Double)
		Get
			Return Me._ActualApplyAmount
		End Get
		Set
			If (Me._ActualApplyAmount.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._ActualApplyAmount = value
				Me.SendPropertyChanged("ActualApplyAmount")
			End If
		End Set
	End Property

	''' <summary>
	''' Mapped to a SQL Text column; the string is stored as given, with no trimming or length check
	''' in this class.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ActualComment", DbType:="Text", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property ActualComment() As String
		Get
			Return Me._ActualComment
		End Get
		Set
			' The shared String.Equals compares ordinally and accepts Nothing on either side, so
			' Nothing to "" is a change that raises both events, while "abc" over "abc" is not.
			If (String.Equals(Me._ActualComment, value) = false) Then
				Me.SendPropertyChanging
				Me._ActualComment = value
				Me.SendPropertyChanged("ActualComment")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdjustedAnalyteStatus", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property AdjustedAnalyteStatus() As Nullable(Of Int32)
		Get
			Return Me._AdjustedAnalyteStatus
		End Get
		Set
			If (Me._AdjustedAnalyteStatus.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._AdjustedAnalyteStatus = value
				Me.SendPropertyChanged("AdjustedAnalyteStatus")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdjustedApplyAmount", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property AdjustedApplyAmount() As Nullable(Of Double)
		Get
			Return Me._AdjustedApplyAmount
		End Get
		Set
			If (Me._AdjustedApplyAmount.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._AdjustedApplyAmount = value
				Me.SendPropertyChanged("AdjustedApplyAmount")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdjustedComment", DbType:="Text", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property AdjustedComment() As String
		Get
			Return Me._AdjustedComment
		End Get
		Set
			If (String.Equals(Me._AdjustedComment, value) = false) Then
				Me.SendPropertyChanging
				Me._AdjustedComment = value
				Me.SendPropertyChanged("AdjustedComment")
			End If
		End Set
	End Property

	''' <summary>
	''' A SQL rowversion that the server changes on every insert and update. IsVersion makes LINQ to
	''' SQL check it in the WHERE clause of updates and deletes, so a row changed elsewhere since it
	''' was read causes a ChangeConflictException. AutoSync.Always reads the new value back after
	''' each submit.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UpdateVer", AutoSync:=AutoSync.Always, DbType:="rowversion NOT NULL", CanBeNull:=false, IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property UpdateVer() As Binary
		Get
			Return Me._UpdateVer
		End Get
		Set
			' Object.Equals handles Nothing on either side before calling the instance Equals, so
			' a new object with no version yet can take its first value without a null reference
			' error.
			If (Object.Equals(Me._UpdateVer,value) = false) Then
				Me.SendPropertyChanging
				Me._UpdateVer = value
				Me.SendPropertyChanged("UpdateVer")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ActualAnalyteStatus2", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property ActualAnalyteStatus2() As Nullable(Of Int32)
		Get
			Return Me._ActualAnalyteStatus2
		End Get
		Set
			If (Me._ActualAnalyteStatus2.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._ActualAnalyteStatus2 = value
				Me.SendPropertyChanged("ActualAnalyteStatus2")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ActualAnalyteStatus3", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property ActualAnalyteStatus3() As Nullable(Of Int32)
		Get
			Return Me._ActualAnalyteStatus3
		End Get
		Set
			If (Me._ActualAnalyteStatus3.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._ActualAnalyteStatus3 = value
				Me.SendPropertyChanged("ActualAnalyteStatus3")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ActualApplyAmount2", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property ActualApplyAmount2() As Nullable(Of Double)
		Get
			Return Me._ActualApplyAmount2
		End Get
		Set
			If (Me._ActualApplyAmount2.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._ActualApplyAmount2 = value
				Me.SendPropertyChanged("ActualApplyAmount2")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ActualApplyAmount3", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property ActualApplyAmount3() As Nullable(Of Double)
		Get
			Return Me._ActualApplyAmount3
		End Get
		Set
			If (Me._ActualApplyAmount3.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._ActualApplyAmount3 = value
				Me.SendPropertyChanged("ActualApplyAmount3")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ActualComment2", DbType:="Text", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property ActualComment2() As String
		Get
			Return Me._ActualComment2
		End Get
		Set
			If (String.Equals(Me._ActualComment2, value) = false) Then
				Me.SendPropertyChanging
				Me._ActualComment2 = value
				Me.SendPropertyChanged("ActualComment2")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ActualComment3", DbType:="Text", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property ActualComment3() As String
		Get
			Return Me._ActualComment3
		End Get
		Set
			If (String.Equals(Me._ActualComment3, value) = false) Then
				Me.SendPropertyChanging
				Me._ActualComment3 = value
				Me.SendPropertyChanged("ActualComment3")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdjustedAnalyteStatus2", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property AdjustedAnalyteStatus2() As Nullable(Of Int32)
		Get
			Return Me._AdjustedAnalyteStatus2
		End Get
		Set
			If (Me._AdjustedAnalyteStatus2.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._AdjustedAnalyteStatus2 = value
				Me.SendPropertyChanged("AdjustedAnalyteStatus2")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdjustedAnalyteStatus3", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property AdjustedAnalyteStatus3() As Nullable(Of Int32)
		Get
			Return Me._AdjustedAnalyteStatus3
		End Get
		Set
			If (Me._AdjustedAnalyteStatus3.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._AdjustedAnalyteStatus3 = value
				Me.SendPropertyChanged("AdjustedAnalyteStatus3")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdjustedApplyAmount2", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property AdjustedApplyAmount2() As Nullable(Of Double)
		Get
			Return Me._AdjustedApplyAmount2
		End Get
		Set
			If (Me._AdjustedApplyAmount2.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._AdjustedApplyAmount2 = value
				Me.SendPropertyChanged("AdjustedApplyAmount2")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdjustedApplyAmount3", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property AdjustedApplyAmount3() As Nullable(Of Double)
		Get
			Return Me._AdjustedApplyAmount3
		End Get
		Set
			If (Me._AdjustedApplyAmount3.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._AdjustedApplyAmount3 = value
				Me.SendPropertyChanged("AdjustedApplyAmount3")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdjustedComment2", DbType:="Text", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property AdjustedComment2() As String
		Get
			Return Me._AdjustedComment2
		End Get
		Set
			If (String.Equals(Me._AdjustedComment2, value) = false) Then
				Me.SendPropertyChanging
				Me._AdjustedComment2 = value
				Me.SendPropertyChanged("AdjustedComment2")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdjustedComment3", DbType:="Text", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property AdjustedComment3() As String
		Get
			Return Me._AdjustedComment3
		End Get
		Set
			If (String.Equals(Me._AdjustedComment3, value) = false) Then
				Me.SendPropertyChanging
				Me._AdjustedComment3 = value
				Me.SendPropertyChanged("AdjustedComment3")
			End If
		End Set
	End Property

	''' <summary>
	''' Unlike the columns above, these attributes leave UpdateCheck at its default instead of
	''' Never.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ActualAnalyteStatus4", DbType:="Int NULL")>  _
	Public Property ActualAnalyteStatus4() As Nullable(Of Int32)
		Get
			Return Me._ActualAnalyteStatus4
		End Get
		Set
			If (Me._ActualAnalyteStatus4.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._ActualAnalyteStatus4 = value
				Me.SendPropertyChanged("ActualAnalyteStatus4")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ActualAnalyteStatus5", DbType:="Int NULL")>  _
	Public Property ActualAnalyteStatus5() As Nullable(Of Int32)
		Get
			Return Me._ActualAnalyteStatus5
		End Get
		Set
			If (Me._ActualAnalyteStatus5.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._ActualAnalyteStatus5 = value
				Me.SendPropertyChanged("ActualAnalyteStatus5")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ActualApplyAmount4", DbType:="Float NULL")>  _
	Public Property ActualApplyAmount4() As Nullable(Of Double)
		Get
			Return Me._ActualApplyAmount4
		End Get
		Set
			If (Me._ActualApplyAmount4.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._ActualApplyAmount4 = value
				Me.SendPropertyChanged("ActualApplyAmount4")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ActualApplyAmount5", DbType:="Float NULL")>  _
	Public Property ActualApplyAmount5() As Nullable(Of Double)
		Get
			Return Me._ActualApplyAmount5
		End Get
		Set
			If (Me._ActualApplyAmount5.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._ActualApplyAmount5 = value
				Me.SendPropertyChanged("ActualApplyAmount5")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ActualComment4", DbType:="Text NULL")>  _
	Public Property ActualComment4() As String
		Get
			Return Me._ActualComment4
		End Get
		Set
			If (String.Equals(Me._ActualComment4, value) = false) Then
				Me.SendPropertyChanging
				Me._ActualComment4 = value
				Me.SendPropertyChanged("ActualComment4")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ActualComment5", DbType:="Text NULL")>  _
	Public Property ActualComment5() As String
		Get
			Return Me._ActualComment5
		End Get
		Set
			If (String.Equals(Me._ActualComment5, value) = false) Then
				Me.SendPropertyChanging
				Me._ActualComment5 = value
				Me.SendPropertyChanged("ActualComment5")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdjustedAnalyteStatus4", DbType:="Int NULL")>  _
	Public Property AdjustedAnalyteStatus4() As Nullable(Of Int32)
		Get
			Return Me._AdjustedAnalyteStatus4
		End Get
		Set
			If (Me._AdjustedAnalyteStatus4.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._AdjustedAnalyteStatus4 = value
				Me.SendPropertyChanged("AdjustedAnalyteStatus4")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdjustedAnalyteStatus5", DbType:="Int NULL")>  _
	Public Property AdjustedAnalyteStatus5() As Nullable(Of Int32)
		Get
			Return Me._AdjustedAnalyteStatus5
		End Get
		Set
			If (Me._AdjustedAnalyteStatus5.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._AdjustedAnalyteStatus5 = value
				Me.SendPropertyChanged("AdjustedAnalyteStatus5")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdjustedApplyAmount4", DbType:="Float NULL")>  _
	Public Property AdjustedApplyAmount4() As Nullable(Of Double)
		Get
			Return Me._AdjustedApplyAmount4
		End Get
		Set
			If (Me._AdjustedApplyAmount4.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._AdjustedApplyAmount4 = value
				Me.SendPropertyChanged("AdjustedApplyAmount4")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdjustedApplyAmount5", DbType:="Float NULL")>  _
	Public Property AdjustedApplyAmount5() As Nullable(Of Double)
		Get
			Return Me._AdjustedApplyAmount5
		End Get
		Set
			If (Me._AdjustedApplyAmount5.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._AdjustedApplyAmount5 = value
				Me.SendPropertyChanged("AdjustedApplyAmount5")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdjustedComment4", DbType:="Text NULL")>  _
	Public Property AdjustedComment4() As String
		Get
			Return Me._AdjustedComment4
		End Get
		Set
			If (String.Equals(Me._AdjustedComment4, value) = false) Then
				Me.SendPropertyChanging
				Me._AdjustedComment4 = value
				Me.SendPropertyChanged("AdjustedComment4")
			End If
		End Set
	End Property

	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdjustedComment5", DbType:="Text NULL")>  _
	Public Property AdjustedComment5() As String
		Get
			Return Me._AdjustedComment5
		End Get
		Set
			If (String.Equals(Me._AdjustedComment5, value) = false) Then
				Me.SendPropertyChanging
				Me._AdjustedComment5 = value
				Me.SendPropertyChanged("AdjustedComment5")
			End If
		End Set
	End Property

	''' <summary>
	''' ThisKey and OtherKey pair the columns in order, UserID with UserID and
	''' RecommendationEvaluationID with RecommendationEvaluationID, so both must match for a row to
	''' belong to a parent; IsForeignKey marks this side as the one holding the key.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="RecommendationEvaluation_RecommendationEvaluationAnalyte", Storage:="_RecommendationEvaluation", ThisKey:="UserID,RecommendationEvaluationID", OtherKey:="UserID,RecommendationEvaluationID", IsForeignKey:=true)>  _
	Public Property RecommendationEvaluation() As RecommendationEvaluation
		Get
			' With deferred loading on, the first read can make LINQ to SQL fetch the parent; with
			' no matching parent it returns Nothing.
			Return Me._RecommendationEvaluation.Entity
		End Get
		Set
			' Captured first so the old parent can still be reached after the reference is cleared
			' below.
			Dim previousValue As RecommendationEvaluation = Me._RecommendationEvaluation.Entity
			' The second test lets a first assignment through even when it matches the current
			' value. For example, when Nothing is set on a new object, previousValue and value are
			' both Nothing, but HasLoadedOrAssignedValue is False, so the block runs, marks the
			' reference as assigned and sets both key fields to 0.
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._RecommendationEvaluation.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				' The reference is cleared before this object is removed from the old parent's
				' collection. If that removal leads back into this setter with Nothing, the check
				' above sees no change and returns instead of recursing.
				If (Not (previousValue) Is Nothing) Then
					Me._RecommendationEvaluation.Entity = Nothing
					previousValue.RecommendationEvaluationAnalytes.Remove(Me)
				End If
				' Assigning before adding to the new collection works the same way: a call back
				' into this setter with the same parent finds it equal and already assigned, and
				' does nothing.
				Me._RecommendationEvaluation.Entity = value
				If (Not (value) Is Nothing) Then
					value.RecommendationEvaluationAnalytes.Add(Me)
					' The key fields are written directly, not through UserID and
					' RecommendationEvaluationID, whose setters would throw now that the reference
					' holds a value. Only the RecommendationEvaluation change events fire. For
					' example, attaching a parent with UserID 4 and RecommendationEvaluationID 19
					' sets the two fields to 4 and 19.
					Me._UserID = value.UserID
					Me._RecommendationEvaluationID = value.RecommendationEvaluationID
				Else
					' Detaching sets both key fields to 0 because they are non-nullable Int32
					' fields.
					Me._UserID = CType(Nothing,Integer)
					Me._RecommendationEvaluationID = CType(Nothing,Integer)
				End If
				Me.SendPropertyChanged("RecommendationEvaluation")
			End If
		End Set
	End Property

	''' <summary>
	''' PropertyChanging fires before each write and PropertyChanged after it, so a listener can
	''' capture the old value on the first and read the new one on the second.
	''' </summary>
	Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
	Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
	
	''' <summary>
	''' Every setter in the class goes through this method and SendPropertyChanged; both are
	''' Overridable, so a derived class can add work around each notification.
	''' </summary>
	Protected Overridable Sub SendPropertyChanging()
        ' PropertyChangingEvent is the delegate field VB generates for the event; it is Nothing
        ' while no handler is attached, and the event is raised only when one is.
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            ' Passes the one shared args object, whose property name is empty, so handlers learn
            ' that the object is about to change but not which property.
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
	
	Protected Overridable Sub SendPropertyChanged(propertyName As [String])
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            ' A new args object carrying the property name is made on each call, but only when a
            ' handler is attached.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub

    ''' <summary>
    ''' Created once for the type and shared by all instances; reusing it in every
    ''' SendPropertyChanging call works because the args hold no per-call data.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
End Class
