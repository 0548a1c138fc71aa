Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions



<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.Adviser")>  _
Partial Public Class Adviser
	Inherits Object
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = new System.ComponentModel.PropertyChangingEventArgs(String.Empty)
	
	Private _CentralAdviserID As Integer
	
	Private _UserID As Integer
	
	Private _AdviserID As Integer
	
	Private _LoginName As String
	
	Private _Password As System.Data.Linq.Binary
	
	Private _ContactID As Integer
	
	Private _UniqueRefLocal As System.Guid
	
	Private _UniqueRefGlobal As System.Guid
	
	Private _Licence As System.Data.Linq.Binary
	
	Private _DateCreated As Date
	
	Private _DateModified As Date
	
	Private _UpdateVer As System.Data.Linq.Binary
	
	Private _Active As Boolean
	
	Private _IsActive As Boolean
	
	Private _AdviserComments As EntitySet(Of AdviserComment)
	
	Private _AdviserEvaluations As EntitySet(Of AdviserEvaluation)
	
	Private _AdviserEvaluationModelParameters As EntitySet(Of AdviserEvaluationModelParameter)
	
	Private _AdviserFPD_Blends As EntitySet(Of AdviserFPD_Blend)
	
	Private _AdviserRecommendations As EntitySet(Of AdviserRecommendation)
	
	Private _Recommendations As EntitySet(Of Recommendation)
	
	Private _AdviserLocations As EntitySet(Of AdviserLocation)
	
	Private _Contact As EntityRef(Of Contact)
	
	#Region "Extensibility Method Definitions"
	Partial Private Sub OnLoaded()
	End Sub
	Partial Private Sub OnValidate(ByVal action As System.Data.Linq.ChangeAction)
	End Sub
	Partial Private Sub OnCreated()
	End Sub
	Partial Private Sub OnCentralAdviserIDChanging(ByVal value As Integer)
	End Sub
	Partial Private Sub OnCentralAdviserIDChanged()
	End Sub
	Partial Private Sub OnUserIDChanging(ByVal value As Integer)
	End Sub
	Partial Private Sub OnUserIDChanged()
	End Sub
	Partial Private Sub OnAdviserIDChanging(ByVal value As Integer)
	End Sub
	Partial Private Sub OnAdviserIDChanged()
	End Sub
	Partial Private Sub OnLoginNameChanging(ByVal value As String)
	End Sub
	Partial Private Sub OnLoginNameChanged()
	End Sub
	Partial Private Sub OnPasswordChanging(ByVal value As System.Data.Linq.Binary)
	End Sub
	Partial Private Sub OnPasswordChanged()
	End Sub
	Partial Private Sub OnContactIDChanging(ByVal value As Integer)
	End Sub
	Partial Private Sub OnContactIDChanged()
	End Sub
	Partial Private Sub OnUniqueRefLocalChanging(ByVal value As System.Guid)
	End Sub
	Partial Private Sub OnUniqueRefLocalChanged()
	End Sub
	Partial Private Sub OnUniqueRefGlobalChanging(ByVal value As System.Guid)
	End Sub
	Partial Private Sub OnUniqueRefGlobalChanged()
	End Sub
	Partial Private Sub OnLicenceChanging(ByVal value As System.Data.Linq.Binary)
	End Sub
	Partial Private Sub OnLicenceChanged()
	End Sub
	Partial Private Sub OnDateCreatedChanging(ByVal value As Date)
	End Sub
	Partial Private Sub OnDateCreatedChanged()
	End Sub
	Partial Private Sub OnDateModifiedChanging(ByVal value As Date)
	End Sub
	Partial Private Sub OnDateModifiedChanged()
	End Sub
	Partial Private Sub OnUpdateVerChanging(ByVal value As System.Data.Linq.Binary)
	End Sub
	Partial Private Sub OnUpdateVerChanged()
	End Sub
	Partial Private Sub OnActiveChanging(ByVal value As Boolean)
	End Sub
	Partial Private Sub OnActiveChanged()
	End Sub
	Partial Private Sub OnIsActiveChanging(ByVal value As Boolean)
	End Sub
	Partial Private Sub OnIsActiveChanged()
	End Sub
	#End Region
	
	Public Sub New()
		MyBase.New
		Me._AdviserComments = New EntitySet(Of AdviserComment)(AddressOf Me.attach_AdviserComments, AddressOf Me.detach_AdviserComments)
		Me._AdviserEvaluations = New EntitySet(Of AdviserEvaluation)(AddressOf Me.attach_AdviserEvaluations, AddressOf Me.detach_AdviserEvaluations)
		Me._AdviserEvaluationModelParameters = New EntitySet(Of AdviserEvaluationModelParameter)(AddressOf Me.attach_AdviserEvaluationModelParameters, AddressOf Me.detach_AdviserEvaluationModelParameters)
		Me._AdviserFPD_Blends = New EntitySet(Of AdviserFPD_Blend)(AddressOf Me.attach_AdviserFPD_Blends, AddressOf Me.detach_AdviserFPD_Blends)
		Me._AdviserRecommendations = New EntitySet(Of AdviserRecommendation)(AddressOf Me.attach_AdviserRecommendations, AddressOf Me.detach_AdviserRecommendations)
		Me._Recommendations = New EntitySet(Of Recommendation)(AddressOf Me.attach_Recommendations, AddressOf Me.detach_Recommendations)
		Me._AdviserLocations = New EntitySet(Of AdviserLocation)(AddressOf Me.attach_AdviserLocations, AddressOf Me.detach_AdviserLocations)
		Me._Contact = Nothing
		OnCreated
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralAdviserID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property CentralAdviserID() As Integer
		Get
			Return Me._CentralAdviserID
		End Get
		Set
			If ((Me._CentralAdviserID = value)  _
						= false) Then
				Me.OnCentralAdviserIDChanging(value)
				Me.SendPropertyChanging
				Me._CentralAdviserID = value
				Me.SendPropertyChanged("CentralAdviserID")
				Me.OnCentralAdviserIDChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property UserID() As Integer
		Get
			Return Me._UserID
		End Get
		Set
			If ((Me._UserID = value)  _
						= false) Then
				If Me._Contact.HasLoadedOrAssignedValue Then
					Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
				End If
				Me.OnUserIDChanging(value)
				Me.SendPropertyChanging
				Me._UserID = value
				Me.SendPropertyChanged("UserID")
				Me.OnUserIDChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdviserID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property AdviserID() As Integer
		Get
			Return Me._AdviserID
		End Get
		Set
			If ((Me._AdviserID = value)  _
						= false) Then
				Me.OnAdviserIDChanging(value)
				Me.SendPropertyChanging
				Me._AdviserID = value
				Me.SendPropertyChanged("AdviserID")
				Me.OnAdviserIDChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LoginName", DbType:="VarChar(20) NOT NULL", CanBeNull:=false, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property LoginName() As String
		Get
			Return Me._LoginName
		End Get
		Set
			If (String.Equals(Me._LoginName, value) = false) Then
				Me.OnLoginNameChanging(value)
				Me.SendPropertyChanging
				Me._LoginName = value
				Me.SendPropertyChanged("LoginName")
				Me.OnLoginNameChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Password", DbType:="VarBinary(50) NOT NULL", CanBeNull:=false, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Password() As System.Data.Linq.Binary
		Get
			Return Me._Password
		End Get
		Set
			If (Object.Equals(Me._Password, value) = false) Then
				Me.OnPasswordChanging(value)
				Me.SendPropertyChanging
				Me._Password = value
				Me.SendPropertyChanged("Password")
				Me.OnPasswordChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ContactID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property ContactID() As Integer
		Get
			Return Me._ContactID
		End Get
		Set
			If ((Me._ContactID = value)  _
						= false) Then
				If Me._Contact.HasLoadedOrAssignedValue Then
					Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
				End If
				Me.OnContactIDChanging(value)
				Me.SendPropertyChanging
				Me._ContactID = value
				Me.SendPropertyChanged("ContactID")
				Me.OnContactIDChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UniqueRefLocal", DbType:="UniqueIdentifier NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property UniqueRefLocal() As System.Guid
		Get
			Return Me._UniqueRefLocal
		End Get
		Set
			If ((Me._UniqueRefLocal = value)  _
						= false) Then
				Me.OnUniqueRefLocalChanging(value)
				Me.SendPropertyChanging
				Me._UniqueRefLocal = value
				Me.SendPropertyChanged("UniqueRefLocal")
				Me.OnUniqueRefLocalChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UniqueRefGlobal", DbType:="UniqueIdentifier NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property UniqueRefGlobal() As System.Guid
		Get
			Return Me._UniqueRefGlobal
		End Get
		Set
			If ((Me._UniqueRefGlobal = value)  _
						= false) Then
				Me.OnUniqueRefGlobalChanging(value)
				Me.SendPropertyChanging
				Me._UniqueRefGlobal = value
				Me.SendPropertyChanged("UniqueRefGlobal")
				Me.OnUniqueRefGlobalChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Licence", DbType:="Image NOT NULL", CanBeNull:=false, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Licence() As System.Data.Linq.Binary
		Get
			Return Me._Licence
		End Get
		Set
			If (Object.Equals(Me._Licence, value) = false) Then
				Me.OnLicenceChanging(value)
				Me.SendPropertyChanging
				Me._Licence = value
				Me.SendPropertyChanged("Licence")
				Me.OnLicenceChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateCreated", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property DateCreated() As Date
		Get
			Return Me._DateCreated
		End Get
		Set
			If ((Me._DateCreated = value)  _
						= false) Then
				Me.OnDateCreatedChanging(value)
				Me.SendPropertyChanging
				Me._DateCreated = value
				Me.SendPropertyChanged("DateCreated")
				Me.OnDateCreatedChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateModified", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property DateModified() As Date
		Get
			Return Me._DateModified
		End Get
		Set
			If ((Me._DateModified = value)  _
						= false) Then
				Me.OnDateModifiedChanging(value)
				Me.SendPropertyChanging
				Me._DateModified = value
				Me.SendPropertyChanged("DateModified")
				Me.OnDateModifiedChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UpdateVer", AutoSync:=AutoSync.Always, DbType:="rowversion NOT NULL", CanBeNull:=false, IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property UpdateVer() As System.Data.Linq.Binary
		Get
			Return Me._UpdateVer
		End Get
		Set
			If (Object.Equals(Me._UpdateVer, value) = false) Then
				Me.OnUpdateVerChanging(value)
				Me.SendPropertyChanging
				Me._UpdateVer = value
				Me.SendPropertyChanged("UpdateVer")
				Me.OnUpdateVerChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Active", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Active() As Boolean
		Get
			Return Me._Active
		End Get
		Set
			If ((Me._Active = value)  _
						= false) Then
				Me.OnActiveChanging(value)
				Me.SendPropertyChanging
				Me._Active = value
				Me.SendPropertyChanged("Active")
				Me.OnActiveChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IsActive", DbType:="Bit NOT NULL")>  _
	Public Property IsActive() As Boolean
		Get
			Return Me._IsActive
		End Get
		Set
			If ((Me._IsActive = value)  _
						= false) Then
				Me.OnIsActiveChanging(value)
				Me.SendPropertyChanging
				Me._IsActive = value
				Me.SendPropertyChanged("IsActive")
				Me.OnIsActiveChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Adviser_AdviserComment", Storage:="_AdviserComments", ThisKey:="UserID,AdviserID", OtherKey:="UserID,AdviserID")>  _
	Public Property AdviserComments() As EntitySet(Of AdviserComment)
		Get
			Return Me._AdviserComments
		End Get
		Set
			Me._AdviserComments.Assign(value)
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Adviser_AdviserEvaluation", Storage:="_AdviserEvaluations", ThisKey:="UserID,AdviserID", OtherKey:="UserID,AdviserID")>  _
	Public Property AdviserEvaluations() As EntitySet(Of AdviserEvaluation)
		Get
			Return Me._AdviserEvaluations
		End Get
		Set
			Me._AdviserEvaluations.Assign(value)
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Adviser_AdviserEvaluationModelParameter", Storage:="_AdviserEvaluationModelParameters", ThisKey:="UserID,AdviserID", OtherKey:="UserID,AdviserID")>  _
	Public Property AdviserEvaluationModelParameters() As EntitySet(Of AdviserEvaluationModelParameter)
		Get
			Return Me._AdviserEvaluationModelParameters
		End Get
		Set
			Me._AdviserEvaluationModelParameters.Assign(value)
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Adviser_AdviserFPD_Blend", Storage:="_AdviserFPD_Blends", ThisKey:="UserID,AdviserID", OtherKey:="UserID,AdviserID")>  _
	Public Property AdviserFPD_Blends() As EntitySet(Of AdviserFPD_Blend)
		Get
			Return Me._AdviserFPD_Blends
		End Get
		Set
			Me._AdviserFPD_Blends.Assign(value)
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Adviser_AdviserRecommendation", Storage:="_AdviserRecommendations", ThisKey:="UserID,AdviserID", OtherKey:="UserID,AdviserID")>  _
	Public Property AdviserRecommendations() As EntitySet(Of AdviserRecommendation)
		Get
			Return Me._AdviserRecommendations
		End Get
		Set
			Me._AdviserRecommendations.Assign(value)
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Adviser_Recommendation", Storage:="_Recommendations", ThisKey:="UserID,AdviserID", OtherKey:="UserID,AdviserID")>  _
	Public Property Recommendations() As EntitySet(Of Recommendation)
		Get
			Return Me._Recommendations
		End Get
		Set
			Me._Recommendations.Assign(value)
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Adviser_AdviserLocation", Storage:="_AdviserLocations", ThisKey:="UserID,AdviserID", OtherKey:="UserID,AdviserID")>  _
	Public Property AdviserLocations() As EntitySet(Of AdviserLocation)
		Get
			Return Me._AdviserLocations
		End Get
		Set
			Me._AdviserLocations.Assign(value)
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Contact_Adviser", Storage:="_Contact", ThisKey:="UserID,ContactID", OtherKey:="UserID,ContactID", IsForeignKey:=true)>  _
	Public Property Contact() As Contact
		Get
			Return Me._Contact.Entity
		End Get
		Set
			Dim previousValue As Contact = Me._Contact.Entity
			If ((Object.Equals(previousValue, value) = false)  _
						OrElse (Me._Contact.HasLoadedOrAssignedValue = false)) Then
				Me.SendPropertyChanging
				If ((previousValue Is Nothing)  _
							= false) Then
					Me._Contact.Entity = Nothing
					previousValue.Advisers.Remove(Me)
				End If
				Me._Contact.Entity = value
				If ((value Is Nothing)  _
							= false) Then
					value.Advisers.Add(Me)
					Me._UserID = value.UserID
					Me._ContactID = value.ContactID
				Else
					Me._UserID = CType(Nothing,Integer)
					Me._ContactID = CType(Nothing,Integer)
				End If
				Me.SendPropertyChanged("Contact")
			End If
		End Set
	End Property
	
	Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	Protected Overridable Sub SendPropertyChanging()
		If ((Me.PropertyChangingEvent Is Nothing)  _
					= false) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
		If ((Me.PropertyChangedEvent Is Nothing)  _
					= false) Then
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End If
	End Sub
	
	Private Sub attach_AdviserComments(ByVal entity As AdviserComment)
		Me.SendPropertyChanging
		entity.Adviser = Me
	End Sub
	
	Private Sub detach_AdviserComments(ByVal entity As AdviserComment)
		Me.SendPropertyChanging
		entity.Adviser = Nothing
	End Sub
	
	Private Sub attach_AdviserEvaluations(ByVal entity As AdviserEvaluation)
		Me.SendPropertyChanging
		entity.Adviser = Me
	End Sub
	
	Private Sub detach_AdviserEvaluations(ByVal entity As AdviserEvaluation)
		Me.SendPropertyChanging
		entity.Adviser = Nothing
	End Sub
	
	Private Sub attach_AdviserEvaluationModelParameters(ByVal entity As AdviserEvaluationModelParameter)
		Me.SendPropertyChanging
		entity.Adviser = Me
	End Sub
	
	Private Sub detach_AdviserEvaluationModelParameters(ByVal entity As AdviserEvaluationModelParameter)
		Me.SendPropertyChanging
		entity.Adviser = Nothing
	End Sub
	
	Private Sub attach_AdviserFPD_Blends(ByVal entity As AdviserFPD_Blend)
		Me.SendPropertyChanging
		entity.Adviser = Me
	End Sub
	
	Private Sub detach_AdviserFPD_Blends(ByVal entity As AdviserFPD_Blend)
		Me.SendPropertyChanging
		entity.Adviser = Nothing
	End Sub
	
	Private Sub attach_AdviserRecommendations(ByVal entity As AdviserRecommendation)
		Me.SendPropertyChanging
		entity.Adviser = Me
	End Sub
	
	Private Sub detach_AdviserRecommendations(ByVal entity As AdviserRecommendation)
		Me.SendPropertyChanging
		entity.Adviser = Nothing
	End Sub
	
	Private Sub attach_Recommendations(ByVal entity As Recommendation)
		Me.SendPropertyChanging
		entity.Adviser = Me
	End Sub
	
	Private Sub detach_Recommendations(ByVal entity As Recommendation)
		Me.SendPropertyChanging
		entity.Adviser = Nothing
	End Sub
	
	Private Sub attach_AdviserLocations(ByVal entity As AdviserLocation)
		Me.SendPropertyChanging
		entity.Adviser = Me
	End Sub
	
	Private Sub detach_AdviserLocations(ByVal entity As AdviserLocation)
		Me.SendPropertyChanging
		entity.Adviser = Nothing
	End Sub
End Class

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.UserDataUploadHistory")>  _
Partial Public Class UserDataUploadHistory
	Inherits Object
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = new System.ComponentModel.PropertyChangingEventArgs(String.Empty)
	
	Private _UserUploadTransID As Integer
	
	Private _UserID As Integer
	
	Private _LastUploadDate As Date
	
	Private _UploadSuccess As Integer
	
	Private _ClientFileName As String
	
	Private _ClientFileNameGUID As String
	
	Private _UploadFileName As String
	
	Private _IsProcessed As System.Nullable(Of Boolean)
	
	Private _Comments As String
	
	Private _isNotified As System.Nullable(Of Boolean)
	
	#Region "Extensibility Method Definitions"
	Partial Private Sub OnLoaded()
	End Sub
	Partial Private Sub OnValidate(ByVal action As System.Data.Linq.ChangeAction)
	End Sub
	Partial Private Sub OnCreated()
	End Sub
	Partial Private Sub OnUserUploadTransIDChanging(ByVal value As Integer)
	End Sub
	Partial Private Sub OnUserUploadTransIDChanged()
	End Sub
	Partial Private Sub OnUserIDChanging(ByVal value As Integer)
	End Sub
	Partial Private Sub OnUserIDChanged()
	End Sub
	Partial Private Sub OnLastUploadDateChanging(ByVal value As Date)
	End Sub
	Partial Private Sub OnLastUploadDateChanged()
	End Sub
	Partial Private Sub OnUploadSuccessChanging(ByVal value As Integer)
	End Sub
	Partial Private Sub OnUploadSuccessChanged()
	End Sub
	Partial Private Sub OnClientFileNameChanging(ByVal value As String)
	End Sub
	Partial Private Sub OnClientFileNameChanged()
	End Sub
	Partial Private Sub OnClientFileNameGUIDChanging(ByVal value As String)
	End Sub
	Partial Private Sub OnClientFileNameGUIDChanged()
	End Sub
	Partial Private Sub OnUploadFileNameChanging(ByVal value As String)
	End Sub
	Partial Private Sub OnUploadFileNameChanged()
	End Sub
	Partial Private Sub OnIsProcessedChanging(ByVal value As System.Nullable(Of Boolean))
	End Sub
	Partial Private Sub OnIsProcessedChanged()
	End Sub
	Partial Private Sub OnCommentsChanging(ByVal value As String)
	End Sub
	Partial Private Sub OnCommentsChanged()
	End Sub
	Partial Private Sub OnisNotifiedChanging(ByVal value As System.Nullable(Of Boolean))
	End Sub
	Partial Private Sub OnisNotifiedChanged()
	End Sub
	#End Region
	
	Public Sub New()
		MyBase.New
		OnCreated
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserUploadTransID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property UserUploadTransID() As Integer
		Get
			Return Me._UserUploadTransID
		End Get
		Set
			If ((Me._UserUploadTransID = value)  _
						= false) Then
				Me.OnUserUploadTransIDChanging(value)
				Me.SendPropertyChanging
				Me._UserUploadTransID = value
				Me.SendPropertyChanged("UserUploadTransID")
				Me.OnUserUploadTransIDChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", DbType:="Int NOT NULL")>  _
	Public Property UserID() As Integer
		Get
			Return Me._UserID
		End Get
		Set
			If ((Me._UserID = value)  _
						= false) Then
				Me.OnUserIDChanging(value)
				Me.SendPropertyChanging
				Me._UserID = value
				Me.SendPropertyChanged("UserID")
				Me.OnUserIDChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LastUploadDate", DbType:="Date NOT NULL")>  _
	Public Property LastUploadDate() As Date
		Get
			Return Me._LastUploadDate
		End Get
		Set
			If ((Me._LastUploadDate = value)  _
						= false) Then
				Me.OnLastUploadDateChanging(value)
				Me.SendPropertyChanging
				Me._LastUploadDate = value
				Me.SendPropertyChanged("LastUploadDate")
				Me.OnLastUploadDateChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UploadSuccess", DbType:="Int NOT NULL")>  _
	Public Property UploadSuccess() As Integer
		Get
			Return Me._UploadSuccess
		End Get
		Set
			If ((Me._UploadSuccess = value)  _
						= false) Then
				Me.OnUploadSuccessChanging(value)
				Me.SendPropertyChanging
				Me._UploadSuccess = value
				Me.SendPropertyChanged("UploadSuccess")
				Me.OnUploadSuccessChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientFileName", DbType:="Varchar(100) NULL")>  _
	Public Property ClientFileName() As String
		Get
			Return Me._ClientFileName
		End Get
		Set
			If (String.Equals(Me._ClientFileName, value) = false) Then
				Me.OnClientFileNameChanging(value)
				Me.SendPropertyChanging
				Me._ClientFileName = value
				Me.SendPropertyChanged("ClientFileName")
				Me.OnClientFileNameChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientFileNameGUID", DbType:="Varchar(100) NULL")>  _
	Public Property ClientFileNameGUID() As String
		Get
			Return Me._ClientFileNameGUID
		End Get
		Set
			If (String.Equals(Me._ClientFileNameGUID, value) = false) Then
				Me.OnClientFileNameGUIDChanging(value)
				Me.SendPropertyChanging
				Me._ClientFileNameGUID = value
				Me.SendPropertyChanged("ClientFileNameGUID")
				Me.OnClientFileNameGUIDChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UploadFileName", DbType:="Varchar(500) NULL")>  _
	Public Property UploadFileName() As String
		Get
			Return Me._UploadFileName
		End Get
		Set
			If (String.Equals(Me._UploadFileName, value) = false) Then
				Me.OnUploadFileNameChanging(value)
				Me.SendPropertyChanging
				Me._UploadFileName = value
				Me.SendPropertyChanged("UploadFileName")
				Me.OnUploadFileNameChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IsProcessed", DbType:="Bit NULL")>  _
	Public Property IsProcessed() As System.Nullable(Of Boolean)
		Get
			Return Me._IsProcessed
		End Get
		Set
			If (Me._IsProcessed.Equals(value) = false) Then
				Me.OnIsProcessedChanging(value)
				Me.SendPropertyChanging
				Me._IsProcessed = value
				Me.SendPropertyChanged("IsProcessed")
				Me.OnIsProcessedChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Comments", DbType:="Varchar(MAX) NULL")>  _
	Public Property Comments() As String
		Get
			Return Me._Comments
		End Get
		Set
			If (String.Equals(Me._Comments, value) = false) Then
				Me.OnCommentsChanging(value)
				Me.SendPropertyChanging
				Me._Comments = value
				Me.SendPropertyChanged("Comments")
				Me.OnCommentsChanged
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_isNotified", DbType:="Bit NULL")>  _
	Public Property isNotified() As System.Nullable(Of Boolean)
		Get
			Return Me._isNotified
		End Get
		Set
			If (Me._isNotified.Equals(value) = false) Then
				Me.OnisNotifiedChanging(value)
				Me.SendPropertyChanging
				Me._isNotified = value
				Me.SendPropertyChanged("isNotified")
				Me.OnisNotifiedChanged
			End If
		End Set
	End Property
	
	Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	Protected Overridable Sub SendPropertyChanging()
		If ((Me.PropertyChangingEvent Is Nothing)  _
					= false) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
		If ((Me.PropertyChangedEvent Is Nothing)  _
					= false) Then
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End If
	End Sub
End Class
