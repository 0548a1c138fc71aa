' Maps one row of the dbo.RecommendationEvaluation table to an object that LINQ to SQL can query,
' track and save. Each scalar property writes its column field only when the value differs, and
' raises a changing notification before the write and a changed notification after it, which lets
' a DataContext track edits. UserID forms part of a composite key with RecommendationID, LabTestID
' and PaddockSectionID for the three parent references, and with RecommendationEvaluationID for
' the child analytes. The parent setters keep both sides of each relationship in step, and they
' copy the parent's key values into the fields. Once a parent reference is loaded or assigned,
' setting its key columns directly throws. The analyte collection uses attach and detach callbacks
' to set or clear each child's back reference.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Collections.Generic


<Table(Name:="dbo.RecommendationEvaluation")> _
Public Class RecommendationEvaluation
    Implements INotifyPropertyChanging, INotifyPropertyChanged
    
    ''' <summary>
    ''' One shared instance with an empty property name is reused for every changing notification,
    ''' so listeners learn only that some property is about to change, not which one.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    ''' <summary>
    ''' Identity primary key; the database assigns it on insert, and AutoSync.OnInsert copies it
    ''' back into this field after the insert.
    ''' </summary>
    Private _CentralRecommendationEvaluationID As Integer
    
    ''' <summary>
    ''' Shared by every composite key in this class, so the parent setters and the UserID setter all
    ''' guard or overwrite this one field.
    ''' </summary>
    Private _UserID As Integer
    
    Private _RecommendationEvaluationID As Integer
    
    Private _RecommendationID As Integer
    
    ''' <summary>
    ''' Nullable because the column allows NULL; a null value means there is no LabTest parent.
    ''' </summary>
    Private _LabTestID As System.Nullable(Of Integer)
    
    Private _EvaluationID As System.Nullable(Of Integer)
    
    Private _PaddockSectionID As System.Nullable(Of Integer)
    
    Private _TargetYield As Double
    
    Private _CropID As Integer
    
    Private _CropOther As String
    
    Private _CropVariety As String
    
    Private _Sequence As Integer
    
    ''' <summary>
    ''' Row version value generated by the server and refreshed by LINQ to SQL; application code
    ''' does not normally set it.
    ''' </summary>
    Private _UpdateVer As System.Data.Linq.Binary
    
    ''' <summary>
    ''' Child rows whose UserID and RecommendationEvaluationID match this row's.
    ''' </summary>
    Private _RecommendationEvaluationAnalytes As EntitySet(Of RecommendationEvaluationAnalyte)
    
    ''' <summary>
    ''' Each EntityRef holds a parent that is either loaded lazily or assigned in code; its
    ''' HasLoadedOrAssignedValue flag drives the foreign key guards below.
    ''' </summary>
    Private _Recommendation As EntityRef(Of Recommendation)
    
    Private _LabTest As EntityRef(Of LabTest)
    
    Private _PaddockSection As EntityRef(Of PaddockSection)
    
    Public Sub New()
        MyBase.New
        ' The set calls attach when an analyte is added and detach when one is removed, so the
        ' child's back reference follows its membership in the collection.
        Me._RecommendationEvaluationAnalytes = New EntitySet(Of RecommendationEvaluationAnalyte)(AddressOf Me.attach_RecommendationEvaluationAnalytes, AddressOf Me.detach_RecommendationEvaluationAnalytes)
        Me._Recommendation = New EntityRef(Of Recommendation)
        Me._LabTest = New EntityRef(Of LabTest)
        Me._PaddockSection = New EntityRef(Of PaddockSection)
    End Sub
    
    <Column(Storage:="_CentralRecommendationEvaluationID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)> _
    Public Property CentralRecommendationEvaluationID() As Integer
        Get
            Return Me._CentralRecommendationEvaluationID
        End Get
        Set
            ' Equal values are ignored, so assigning the same ID raises no notifications.
            If ((Me._CentralRecommendationEvaluationID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._CentralRecommendationEvaluationID = value
                Me.SendPropertyChanged("CentralRecommendationEvaluationID")
            End If
        End Set
    End Property
    
    <Column(Storage:="_UserID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property UserID() As Integer
        Get
            Return Me._UserID
        End Get
        Set
            If ((Me._UserID = value)  _
                        = false) Then
                ' UserID belongs to all three parent keys, so it is locked once any one parent is
                ' present; for example, with a Recommendation loaded for UserID 5, setting UserID
                ' to 6 throws instead of leaving the key out of step with that parent.
                If ((Me._Recommendation.HasLoadedOrAssignedValue  _
                            OrElse (Me._LabTest.HasLoadedOrAssignedValue  _
                            OrElse Me._PaddockSection.HasLoadedOrAssignedValue))  _
                            = true) Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._UserID = value
                Me.SendPropertyChanged("UserID")
            End If
        End Set
    End Property
    
    <Column(Storage:="_RecommendationEvaluationID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property RecommendationEvaluationID() As Integer
        Get
            Return Me._RecommendationEvaluationID
        End Get
        Set
            If ((Me._RecommendationEvaluationID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._RecommendationEvaluationID = value
                Me.SendPropertyChanged("RecommendationEvaluationID")
            End If
        End Set
    End Property
    
    <Column(Storage:="_RecommendationID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property RecommendationID() As Integer
        Get
            Return Me._RecommendationID
        End Get
        Set
            If ((Me._RecommendationID = value)  _
                        = false) Then
                ' Changing the key while the parent object is present would make the key disagree
                ' with that parent, so the change throws instead.
                If Me._Recommendation.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._RecommendationID = value
                Me.SendPropertyChanged("RecommendationID")
            End If
        End Set
    End Property
    
    <Column(Storage:="_LabTestID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)> _
    Public Property LabTestID() As System.Nullable(Of Integer)
        Get
            Return Me._LabTestID
        End Get
        Set
            ' Nullable Equals treats two nulls as equal, so setting null over null is a no-op.
            If (Me._LabTestID.Equals(value) = false) Then
                If Me._LabTest.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._LabTestID = value
                Me.SendPropertyChanged("LabTestID")
            End If
        End Set
    End Property
    
    <Column(Storage:="_EvaluationID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)> _
    Public Property EvaluationID() As System.Nullable(Of Integer)
        Get
            Return Me._EvaluationID
        End Get
        Set
            ' No association uses EvaluationID, so unlike the other nullable IDs it has no parent
            ' guard.
            If (Me._EvaluationID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._EvaluationID = value
                Me.SendPropertyChanged("EvaluationID")
            End If
        End Set
    End Property
    
    <Column(Storage:="_PaddockSectionID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)> _
    Public Property PaddockSectionID() As System.Nullable(Of Integer)
        Get
            Return Me._PaddockSectionID
        End Get
        Set
            If (Me._PaddockSectionID.Equals(value) = false) Then
                If Me._PaddockSection.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._PaddockSectionID = value
                Me.SendPropertyChanged("PaddockSectionID")
            End If
        End Set
    End Property
    
    <Column(Storage:="_TargetYield", DbType:="Float NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property TargetYield() As Double
        Get
            Return Me._TargetYield
        End Get
        Set
            ' A plain Double comparison, so any difference, however small, counts as a change.
            If ((Me._TargetYield = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._TargetYield = value
                Me.SendPropertyChanged("TargetYield")
            End If
        End Set
    End Property
    
    <Column(Storage:="_CropID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property CropID() As Integer
        Get
            Return Me._CropID
        End Get
        Set
            If ((Me._CropID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._CropID = value
                Me.SendPropertyChanged("CropID")
            End If
        End Set
    End Property
    
    <Column(Storage:="_CropOther", DbType:="VarChar(50)", UpdateCheck:=UpdateCheck.Never)> _
    Public Property CropOther() As String
        Get
            Return Me._CropOther
        End Get
        Set
            ' The shared String.Equals accepts Nothing; Nothing and an empty string are unequal,
            ' so moving between them still raises notifications.
            If (String.Equals(Me._CropOther, value) = false) Then
                Me.SendPropertyChanging
                Me._CropOther = value
                Me.SendPropertyChanged("CropOther")
            End If
        End Set
    End Property
    
    <Column(Storage:="_CropVariety", DbType:="VarChar(50)", UpdateCheck:=UpdateCheck.Never)> _
    Public Property CropVariety() As String
        Get
            Return Me._CropVariety
        End Get
        Set
            If (String.Equals(Me._CropVariety, value) = false) Then
                Me.SendPropertyChanging
                Me._CropVariety = value
                Me.SendPropertyChanged("CropVariety")
            End If
        End Set
    End Property
    
    <Column(Storage:="_Sequence", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property Sequence() As Integer
        Get
            Return Me._Sequence
        End Get
        Set
            If ((Me._Sequence = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Sequence = value
                Me.SendPropertyChanged("Sequence")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' IsVersion marks this column as the row version that LINQ to SQL uses for optimistic
    ''' concurrency, and AutoSync.Always reloads it after each insert and update.
    ''' </summary>
    <Column(Storage:="_UpdateVer", AutoSync:=AutoSync.Always, DbType:="rowversion NOT NULL", CanBeNull:=false, IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)> _
    Public Property UpdateVer() As System.Data.Linq.Binary
        Get
            Return Me._UpdateVer
        End Get
        Set
            If (Object.Equals(Me._UpdateVer, value) = false) Then
                Me.SendPropertyChanging
                Me._UpdateVer = value
                Me.SendPropertyChanged("UpdateVer")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The setter does not replace the EntitySet instance; Assign moves the given items into the
    ''' existing set, which runs the attach and detach callbacks for them.
    ''' </summary>
    <Association(Name:="RecommendationEvaluation_RecommendationEvaluationAnalyte", Storage:="_RecommendationEvaluationAnalytes", ThisKey:="UserID,RecommendationEvaluationID", OtherKey:="UserID,RecommendationEvaluationID")> _
    Public Property RecommendationEvaluationAnalytes() As EntitySet(Of RecommendationEvaluationAnalyte)
        Get
            Return Me._RecommendationEvaluationAnalytes
        End Get
        Set
            Me._RecommendationEvaluationAnalytes.Assign(value)
        End Set
    End Property
    
    ''' <summary>
    ''' IsForeignKey marks this side as holding the key columns, which the setter fills from the
    ''' assigned parent.
    ''' </summary>
    <Association(Name:="Recommendation_RecommendationEvaluation", Storage:="_Recommendation", ThisKey:="UserID,RecommendationID", OtherKey:="UserID,RecommendationID", IsForeignKey:=true)> _
    Public Property Recommendation() As Recommendation
        Get
            Return Me._Recommendation.Entity
        End Get
        Set
            Dim previousValue As Recommendation = Me._Recommendation.Entity
            ' The second test lets the first assignment through even when the value equals the
            ' current one, for example Nothing on an unloaded reference, so that the reference
            ' becomes marked as assigned.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._Recommendation.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    ' The reference is cleared before removing this row from the old parent's
                    ' collection. If that removal sets this property back to Nothing, the nested
                    ' call then sees an equal, assigned value and does nothing.
                    Me._Recommendation.Entity = Nothing
                    previousValue.RecommendationEvaluations.Remove(Me)
                End If
                ' The new parent is stored before this row is added to its collection, so a nested
                ' assignment from the parent's side finds the same value and stops.
                Me._Recommendation.Entity = value
                If (Not (value) Is Nothing) Then
                    value.RecommendationEvaluations.Add(Me)
                    ' The fields are written directly because the RecommendationID and UserID
                    ' setters would throw now that the reference is assigned; for a parent with
                    ' UserID 7 and RecommendationID 12, both fields become 7 and 12 without
                    ' changed notifications.
                    Me._UserID = value.UserID
                    Me._RecommendationID = value.RecommendationID
                Else
                    ' Nothing for an Integer is 0, so clearing the parent sets both UserID and
                    ' RecommendationID to 0. That also resets the UserID that the other two
                    ' parents share.
                    Me._UserID = Nothing
                    Me._RecommendationID = Nothing
                End If
                Me.SendPropertyChanged("Recommendation")
            End If
        End Set
    End Property
    
    <Association(Name:="LabTest_RecommendationEvaluation", Storage:="_LabTest", ThisKey:="UserID,LabTestID", OtherKey:="UserID,LabTestID", IsForeignKey:=true)> _
    Public Property LabTest() As LabTest
        Get
            Return Me._LabTest.Entity
        End Get
        Set
            Dim previousValue As LabTest = Me._LabTest.Entity
            ' Works the same way as the Recommendation setter. The condition also admits the first
            ' assignment on an unloaded reference.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._LabTest.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    Me._LabTest.Entity = Nothing
                    previousValue.RecommendationEvaluations.Remove(Me)
                End If
                Me._LabTest.Entity = value
                If (Not (value) Is Nothing) Then
                    value.RecommendationEvaluations.Add(Me)
                    ' Each parent setter overwrites the shared UserID, so the parent assigned last
                    ' decides its value.
                    Me._UserID = value.UserID
                    Me._LabTestID = value.LabTestID
                Else
                    Me._UserID = Nothing
                    ' LabTestID is nullable, so clearing the parent leaves it null, while UserID
                    ' becomes 0.
                    Me._LabTestID = Nothing
                End If
                Me.SendPropertyChanged("LabTest")
            End If
        End Set
    End Property
    
    <Association(Name:="PaddockSection_RecommendationEvaluation", Storage:="_PaddockSection", ThisKey:="UserID,PaddockSectionID", OtherKey:="UserID,PaddockSectionID", IsForeignKey:=true)> _
    Public Property PaddockSection() As PaddockSection
        Get
            Return Me._PaddockSection.Entity
        End Get
        Set
            Dim previousValue As PaddockSection = Me._PaddockSection.Entity
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._PaddockSection.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    Me._PaddockSection.Entity = Nothing
                    previousValue.RecommendationEvaluations.Remove(Me)
                End If
                Me._PaddockSection.Entity = value
                If (Not (value) Is Nothing) Then
                    value.RecommendationEvaluations.Add(Me)
                    Me._UserID = value.UserID
                    ' Copies the parent's composite key into the fields, bypassing the guarded
                    ' PaddockSectionID and UserID setters.
                    Me._PaddockSectionID = value.PaddockSectionID
                Else
                    Me._UserID = Nothing
                    Me._PaddockSectionID = Nothing
                End If
                Me.SendPropertyChanged("PaddockSection")
            End If
        End Set
    End Property
    
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    
    Protected Overridable Sub SendPropertyChanging()
        ' Checks the compiler-generated backing field of the event, so nothing is raised when no
        ' handlers are attached.
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            ' Unlike the changing notification, each call allocates new arguments that carry the
            ' property name.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
    
    ''' <summary>
    ''' Raises a changing notification on this row because its collection is about to change, then
    ''' points the analyte back here. The analyte's own setter is expected to copy this row's key
    ''' values.
    ''' </summary>
    Private Sub attach_RecommendationEvaluationAnalytes(ByVal entity As RecommendationEvaluationAnalyte)
        Me.SendPropertyChanging
        entity.RecommendationEvaluation = Me
    End Sub
    
    Private Sub detach_RecommendationEvaluationAnalytes(ByVal entity As RecommendationEvaluationAnalyte)
        ' Clearing the back reference unlinks the removed analyte from this row.
        Me.SendPropertyChanging
        entity.RecommendationEvaluation = Nothing
    End Sub
End Class
