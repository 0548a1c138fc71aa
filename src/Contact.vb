' Maps one row of dbo.Contact to an object for LINQ to SQL, with one change-notifying property per
' column and two child collections, Advisers and Farms. Both collections are matched on the
' composite key UserID plus ContactID. Adding an item to either collection calls back into this
' class, which sets the child's Contact to this object; removing it sets that reference to
' Nothing, so both sides of each link stay consistent. The identity key and the rowversion are
' filled in by the database and read back after saves.
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.Contact")>  _
Public Class Contact
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	''' <summary>
	''' Shared across all instances; the args carry no property name, so a PropertyChanging listener
	''' cannot tell which property is about to change.
	''' </summary>
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _CentralContactID As Integer
	
	Private _UserID As Integer
	
	Private _ContactID As Integer
	
	Private _Surname As String
	
	Private _FirstName As String
	
	Private _Company As String
	
	Private _Address As String
	
	Private _City As String
	
	Private _State As String
	
	Private _Postcode As String
	
	Private _Country As String
	
	Private _PhoneWork As String
	
	Private _PhoneHome As String
	
	Private _PhoneMobile As String
	
	Private _Fax As String
	
	Private _Email As String
	
	Private _UniqueRefLocal As System.Guid
	
	Private _DateCreated As Date
	
	Private _DateModified As Date
	
	Private _UpdateVer As System.Data.Linq.Binary
	
	Private _Branch As String
	
	Private _IsActive As Boolean
	
	''' <summary>
	''' Child Advisers whose UserID and ContactID match this row; created in the constructor with
	''' attach and detach callbacks.
	''' </summary>
	Private _Advisers As EntitySet(Of Adviser)
	
	Private _Farms As EntitySet(Of Farm)
	
	Public Sub New()
		MyBase.New
		' The callbacks must be wired here, before any item can enter either set, or added
		' children would never get their Contact reference set.
		Me._Advisers = New EntitySet(Of Adviser)(AddressOf Me.attach_Advisers, AddressOf Me.detach_Advisers)
		Me._Farms = New EntitySet(Of Farm)(AddressOf Me.attach_Farms, AddressOf Me.detach_Farms)
	End Sub
	
	''' <summary>
	''' Identity primary key generated by the database; AutoSync.OnInsert copies the new value into
	''' this field after the insert.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CentralContactID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property CentralContactID() As Integer
		Get
			Return Me._CentralContactID
		End Get
		Set
			' Unchanged values raise no events, so the object is not marked as modified.
			If ((Me._CentralContactID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._CentralContactID = value
				Me.SendPropertyChanged("CentralContactID")
			End If
		End Set
	End Property
	
	''' <summary>
	''' This setter has no foreign-key check, but UserID is half of the key the child sets match on;
	''' changing it does not touch the keys of children already in Advisers or Farms.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property UserID() As Integer
		Get
			Return Me._UserID
		End Get
		Set
			If ((Me._UserID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._UserID = value
				Me.SendPropertyChanged("UserID")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Second half of the composite key used by both associations; the same caution as UserID
	''' applies.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ContactID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property ContactID() As Integer
		Get
			Return Me._ContactID
		End Get
		Set
			If ((Me._ContactID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._ContactID = value
				Me.SendPropertyChanged("ContactID")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Column is NOT NULL and CanBeNull is False. The setter accepts Nothing anyway, so the
	''' database is the first place that rule is applied.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Surname", DbType:="VarChar(50) NOT NULL", CanBeNull:=false, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Surname() As String
		Get
			Return Me._Surname
		End Get
		Set
			' Shared String.Equals treats two Nothings as equal and compares by ordinal, so
			' changing "smith" to "Smith" counts as a change and raises both events.
			If (String.Equals(Me._Surname, value) = false) Then
				Me.SendPropertyChanging
				Me._Surname = value
				Me.SendPropertyChanged("Surname")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Nullable column: Nothing is a legal value, and changing Nothing to an empty string counts as
	''' a change.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FirstName", DbType:="VarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property FirstName() As String
		Get
			Return Me._FirstName
		End Get
		Set
			If (String.Equals(Me._FirstName, value) = false) Then
				Me.SendPropertyChanging
				Me._FirstName = value
				Me.SendPropertyChanged("FirstName")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Company", DbType:="VarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Company() As String
		Get
			Return Me._Company
		End Get
		Set
			If (String.Equals(Me._Company, value) = false) Then
				Me.SendPropertyChanging
				Me._Company = value
				Me.SendPropertyChanged("Company")
			End If
		End Set
	End Property
	
	''' <summary>
	''' The setter does not check the VarChar length; any limit comes from the column alone.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Address", DbType:="VarChar(255)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Address() As String
		Get
			Return Me._Address
		End Get
		Set
			If (String.Equals(Me._Address, value) = false) Then
				Me.SendPropertyChanging
				Me._Address = value
				Me.SendPropertyChanged("Address")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_City", DbType:="VarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property City() As String
		Get
			Return Me._City
		End Get
		Set
			If (String.Equals(Me._City, value) = false) Then
				Me.SendPropertyChanging
				Me._City = value
				Me.SendPropertyChanged("City")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_State", DbType:="VarChar(20)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property State() As String
		Get
			Return Me._State
		End Get
		Set
			If (String.Equals(Me._State, value) = false) Then
				Me.SendPropertyChanging
				Me._State = value
				Me.SendPropertyChanged("State")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Postcode", DbType:="VarChar(20)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Postcode() As String
		Get
			Return Me._Postcode
		End Get
		Set
			If (String.Equals(Me._Postcode, value) = false) Then
				Me.SendPropertyChanging
				Me._Postcode = value
				Me.SendPropertyChanged("Postcode")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Country", DbType:="VarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Country() As String
		Get
			Return Me._Country
		End Get
		Set
			If (String.Equals(Me._Country, value) = false) Then
				Me.SendPropertyChanging
				Me._Country = value
				Me.SendPropertyChanged("Country")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PhoneWork", DbType:="VarChar(30)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property PhoneWork() As String
		Get
			Return Me._PhoneWork
		End Get
		Set
			If (String.Equals(Me._PhoneWork, value) = false) Then
				Me.SendPropertyChanging
				Me._PhoneWork = value
				Me.SendPropertyChanged("PhoneWork")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PhoneHome", DbType:="VarChar(30)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property PhoneHome() As String
		Get
			Return Me._PhoneHome
		End Get
		Set
			If (String.Equals(Me._PhoneHome, value) = false) Then
				Me.SendPropertyChanging
				Me._PhoneHome = value
				Me.SendPropertyChanged("PhoneHome")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PhoneMobile", DbType:="VarChar(30)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property PhoneMobile() As String
		Get
			Return Me._PhoneMobile
		End Get
		Set
			If (String.Equals(Me._PhoneMobile, value) = false) Then
				Me.SendPropertyChanging
				Me._PhoneMobile = value
				Me.SendPropertyChanged("PhoneMobile")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Fax", DbType:="VarChar(30)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Fax() As String
		Get
			Return Me._Fax
		End Get
		Set
			If (String.Equals(Me._Fax, value) = false) Then
				Me.SendPropertyChanging
				Me._Fax = value
				Me.SendPropertyChanged("Fax")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Email", DbType:="VarChar(100)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Email() As String
		Get
			Return Me._Email
		End Get
		Set
			If (String.Equals(Me._Email, value) = false) Then
				Me.SendPropertyChanging
				Me._Email = value
				Me.SendPropertyChanged("Email")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Guid is a value type, so this holds the type's default until assigned; the class never
	''' creates one itself.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UniqueRefLocal", DbType:="UniqueIdentifier NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property UniqueRefLocal() As System.Guid
		Get
			Return Me._UniqueRefLocal
		End Get
		Set
			If ((Me._UniqueRefLocal = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._UniqueRefLocal = value
				Me.SendPropertyChanged("UniqueRefLocal")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Neither date is stamped by this class; whatever calls the setters is responsible for filling
	''' DateCreated and DateModified.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateCreated", DbType:="DateTime NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property DateCreated() As Date
		Get
			Return Me._DateCreated
		End Get
		Set
			If ((Me._DateCreated = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._DateCreated = value
				Me.SendPropertyChanged("DateCreated")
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
				Me.SendPropertyChanging
				Me._DateModified = value
				Me.SendPropertyChanged("DateModified")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Rowversion concurrency token: IsVersion marks it as the version column, and AutoSync.Always
	''' reloads it after every insert and update.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UpdateVer", AutoSync:=AutoSync.Always, DbType:="rowversion NOT NULL", CanBeNull:=false, IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property UpdateVer() As System.Data.Linq.Binary
		Get
			Return Me._UpdateVer
		End Get
		Set
			' Object.Equals handles Nothing on either side before comparing the Binary values.
			If (Object.Equals(Me._UpdateVer, value) = false) Then
				Me.SendPropertyChanging
				Me._UpdateVer = value
				Me.SendPropertyChanged("UpdateVer")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Branch", DbType:="VarChar(255)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Branch() As String
		Get
			Return Me._Branch
		End Get
		Set
			If (String.Equals(Me._Branch, value) = false) Then
				Me.SendPropertyChanging
				Me._Branch = value
				Me.SendPropertyChanged("Branch")
			End If
		End Set
	End Property
	
	''' <summary>
	''' The one column mapped without UpdateCheck.Never, so it keeps the attribute's default
	''' update-check setting.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IsActive", DbType:="Bit NOT NULL")>  _
	Public Property IsActive() As Boolean
		Get
			Return Me._IsActive
		End Get
		Set
			If ((Me._IsActive = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._IsActive = value
				Me.SendPropertyChanged("IsActive")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Parent side of the link, hence no IsForeignKey; the key columns here must equal UserID and
	''' ContactID on each Adviser.
	''' </summary>
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Contact_Adviser", Storage:="_Advisers", ThisKey:="UserID,ContactID", OtherKey:="UserID,ContactID")>  _
	Public Property Advisers() As EntitySet(Of Adviser)
		Get
			Return Me._Advisers
		End Get
		Set
			' Assign refills the existing EntitySet rather than replacing the instance, so the
			' attach and detach wiring from the constructor stays in place.
			Me._Advisers.Assign(value)
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="Contact_Farm", Storage:="_Farms", ThisKey:="UserID,ContactID", OtherKey:="UserID,ContactID")>  _
	Public Property Farms() As EntitySet(Of Farm)
		Get
			Return Me._Farms
		End Get
		Set
			' Same as Advisers: the EntitySet instance and its callbacks are kept and only the
			' contents change.
			Me._Farms.Assign(value)
		End Set
	End Property
	
	Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	''' <summary>
	''' Only raises when a handler is attached; Overridable lets a subclass intercept every change
	''' notice.
	''' </summary>
	Protected Overridable Sub SendPropertyChanging()
		If ((Me.PropertyChangingEvent Is Nothing)  _
					= false) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	''' <summary>
	''' A new args object carrying the property name is built for each PropertyChanged, unlike the
	''' shared one for PropertyChanging.
	''' </summary>
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
		If ((Me.PropertyChangedEvent Is Nothing)  _
					= false) Then
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End If
	End Sub
	
	''' <summary>
	''' Called by the EntitySet when an Adviser is added; it announces a change on this Contact
	''' first, then hands the link to the Adviser's own Contact property.
	''' </summary>
	Private Sub attach_Advisers(ByVal entity As Adviser)
		Me.SendPropertyChanging
		entity.Contact = Me
	End Sub
	
	''' <summary>
	''' Called when an Adviser leaves the set; setting the child's Contact to Nothing clears its
	''' side of the link.
	''' </summary>
	Private Sub detach_Advisers(ByVal entity As Adviser)
		Me.SendPropertyChanging
		entity.Contact = Nothing
	End Sub
	
	''' <summary>
	''' Same as attach_Advisers, for a Farm added to Farms.
	''' </summary>
	Private Sub attach_Farms(ByVal entity As Farm)
		Me.SendPropertyChanging
		entity.Contact = Me
	End Sub
	
	''' <summary>
	''' Same as detach_Advisers, for a Farm removed from Farms.
	''' </summary>
	Private Sub detach_Farms(ByVal entity As Farm)
		Me.SendPropertyChanging
		entity.Contact = Nothing
	End Sub
End Class
