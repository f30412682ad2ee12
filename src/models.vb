' Maps three SQL Server tables to LINQ to SQL entity classes, used through a DataContext.
' SAGE_Facture is a flat row with no primary key, no associations and no change events, and each
' setter only stores a value that differs. Reglement and Regl_Fact are one-to-many:
' Regl_Fact.idRegl holds Reglement.id, and Reglement.idClient holds FournMag.id. Both raise
' PropertyChanging before and PropertyChanged after every real change, so a DataContext can
' snapshot originals and track edits. Setting Regl_Fact.Reglement, or adding to or removing from
' Reglement.Regl_Fact, keeps both ends and the foreign key in step through Reglement's attach and
' detach callbacks.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Collections.Generic
Imports System.ComponentModel

''' <summary>
''' No column here sets IsPrimaryKey, so LINQ to SQL can read these rows but will refuse to insert,
''' update or delete them through a DataContext; the setters only change the in-memory copy.
''' </summary>
<Table(Name:="dbo.SAGE_Facture")> _
Public Class SAGE_Facture

    ''' <summary>
    ''' Byte because the column is TinyInt, so values are limited to 0 to 255.
    ''' </summary>
    Private _type As Byte

    Private _numero As String

    Private _dateFact As Date

    Private _nomDest As String

    Private _totalTTC As Decimal

    Private _totalHT As Decimal

    ''' <summary>
    ''' Nullable fields match columns whose DbType lacks NOT NULL, so a database NULL reads back as
    ''' an empty Nullable rather than 0.
    ''' </summary>
    Private _ligneHT As System.Nullable(Of Decimal)

    Private _modeRegl As String

    Private _dateEch As System.Nullable(Of Date)

    Private _cmptCateg As String

    Private _cmptModel As String

    Private _nomCat As String

    Private _nomMod As String

    Private _compteAuxiliaire As String

    Private _libelleCompta As String

    Private _compteVente As String

    Private _remise As System.Nullable(Of Decimal)

    Private _exported As Boolean

    Private _idMag As Integer

    ''' <summary>
    ''' Plain integer column; unlike the id of the other two classes it is not marked as a key or as
    ''' database-generated.
    ''' </summary>
    Private _id As Integer

    Private _escompte As System.Nullable(Of Decimal)

    Private _taxePara As System.Nullable(Of Decimal)

    Public Sub New()
        MyBase.New()
    End Sub

    <Column(Storage:="_type", DbType:="TinyInt NOT NULL")> _
    Public Property [type]() As Byte
        Get
            Return Me._type
        End Get
        Set(ByVal value As Byte)
            ' This class does not implement the change-notification interfaces, so setters only
            ' compare and assign and nothing is told about the edit.
            If ((Me._type = value) _
                        = False) Then
                Me._type = value
            End If
        End Set
    End Property

    <Column(Storage:="_numero", DbType:="VarChar(10)")> _
    Public Property numero() As String
        Get
            Return Me._numero
        End Get
        Set(ByVal value As String)
            ' The shared String.Equals accepts Nothing on either side: Nothing against Nothing
            ' counts as equal and skips the write, while Nothing against "" counts as different
            ' and stores "".
            If (String.Equals(Me._numero, value) = False) Then
                Me._numero = value
            End If
        End Set
    End Property

    <Column(Storage:="_dateFact", DbType:="DateTime NOT NULL")> _
    Public Property dateFact() As Date
        Get
            Return Me._dateFact
        End Get
        Set(ByVal value As Date)
            If ((Me._dateFact = value) _
                        = False) Then
                Me._dateFact = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Declared non-null both in DbType and through CanBeNull:=False, unlike numero which may come
    ''' back as Nothing.
    ''' </summary>
    <Column(Storage:="_nomDest", DbType:="VarChar(32) NOT NULL", CanBeNull:=False)> _
    Public Property nomDest() As String
        Get
            Return Me._nomDest
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._nomDest, value) = False) Then
                Me._nomDest = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Decimal(19,2) keeps two decimal places, the same precision used for montant in Regl_Fact and
    ''' Reglement.
    ''' </summary>
    <Column(Storage:="_totalTTC", DbType:="Decimal(19,2) NOT NULL")> _
    Public Property totalTTC() As Decimal
        Get
            Return Me._totalTTC
        End Get
        Set(ByVal value As Decimal)
            If ((Me._totalTTC = value) _
                        = False) Then
                Me._totalTTC = value
            End If
        End Set
    End Property

    <Column(Storage:="_totalHT", DbType:="Decimal(19,2) NOT NULL")> _
    Public Property totalHT() As Decimal
        Get
            Return Me._totalHT
        End Get
        Set(ByVal value As Decimal)
            If ((Me._totalHT = value) _
                        = False) Then
                Me._totalHT = value
            End If
        End Set
    End Property

    <Column(Storage:="_ligneHT", DbType:="Decimal(19,2)")> _
    Public Property ligneHT() As System.Nullable(Of Decimal)
        Get
            Return Me._ligneHT
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Nullable.Equals treats two empty values as equal and an empty value as unequal to
            ' any number, so going from Nothing to 0 stores the 0.
            If (Me._ligneHT.Equals(value) = False) Then
                Me._ligneHT = value
            End If
        End Set
    End Property

    <Column(Storage:="_modeRegl", DbType:="VarChar(25)")> _
    Public Property modeRegl() As String
        Get
            Return Me._modeRegl
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._modeRegl, value) = False) Then
                Me._modeRegl = value
            End If
        End Set
    End Property

    <Column(Storage:="_dateEch", DbType:="DateTime")> _
    Public Property dateEch() As System.Nullable(Of Date)
        Get
            Return Me._dateEch
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            If (Me._dateEch.Equals(value) = False) Then
                Me._dateEch = value
            End If
        End Set
    End Property

    <Column(Storage:="_cmptCateg", DbType:="VarChar(13)")> _
    Public Property cmptCateg() As String
        Get
            Return Me._cmptCateg
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._cmptCateg, value) = False) Then
                Me._cmptCateg = value
            End If
        End Set
    End Property

    <Column(Storage:="_cmptModel", DbType:="VarChar(13)")> _
    Public Property cmptModel() As String
        Get
            Return Me._cmptModel
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._cmptModel, value) = False) Then
                Me._cmptModel = value
            End If
        End Set
    End Property

    <Column(Storage:="_nomCat", DbType:="VarChar(50) NOT NULL", CanBeNull:=False)> _
    Public Property nomCat() As String
        Get
            Return Me._nomCat
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._nomCat, value) = False) Then
                Me._nomCat = value
            End If
        End Set
    End Property

    <Column(Storage:="_nomMod", DbType:="VarChar(25) NOT NULL", CanBeNull:=False)> _
    Public Property nomMod() As String
        Get
            Return Me._nomMod
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._nomMod, value) = False) Then
                Me._nomMod = value
            End If
        End Set
    End Property

    <Column(Storage:="_compteAuxiliaire", DbType:="VarChar(13)")> _
    Public Property compteAuxiliaire() As String
        Get
            Return Me._compteAuxiliaire
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._compteAuxiliaire, value) = False) Then
                Me._compteAuxiliaire = value
            End If
        End Set
    End Property

    <Column(Storage:="_libelleCompta", DbType:="VarChar(25)")> _
    Public Property libelleCompta() As String
        Get
            Return Me._libelleCompta
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._libelleCompta, value) = False) Then
                Me._libelleCompta = value
            End If
        End Set
    End Property

    <Column(Storage:="_compteVente", DbType:="VarChar(13)")> _
    Public Property compteVente() As String
        Get
            Return Me._compteVente
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._compteVente, value) = False) Then
                Me._compteVente = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Decimal(5,2) holds at most three integer digits, so values range from -999.99 to 999.99; the
    ''' same holds for escompte and taxePara.
    ''' </summary>
    <Column(Storage:="_remise", DbType:="Decimal(5,2)")> _
    Public Property remise() As System.Nullable(Of Decimal)
        Get
            Return Me._remise
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If (Me._remise.Equals(value) = False) Then
                Me._remise = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Bit maps to Boolean; the column is NOT NULL, so it is never read as Nothing.
    ''' </summary>
    <Column(Storage:="_exported", DbType:="Bit NOT NULL")> _
    Public Property exported() As Boolean
        Get
            Return Me._exported
        End Get
        Set(ByVal value As Boolean)
            If ((Me._exported = value) _
                        = False) Then
                Me._exported = value
            End If
        End Set
    End Property

    <Column(Storage:="_idMag", DbType:="Int NOT NULL")> _
    Public Property idMag() As Integer
        Get
            Return Me._idMag
        End Get
        Set(ByVal value As Integer)
            If ((Me._idMag = value) _
                        = False) Then
                Me._idMag = value
            End If
        End Set
    End Property

    <Column(Storage:="_id", DbType:="Int NOT NULL")> _
    Public Property id() As Integer
        Get
            Return Me._id
        End Get
        Set(ByVal value As Integer)
            If ((Me._id = value) _
                        = False) Then
                Me._id = value
            End If
        End Set
    End Property

    <Column(Storage:="_escompte", DbType:="Decimal(5,2)")> _
    Public Property escompte() As System.Nullable(Of Decimal)
        Get
            Return Me._escompte
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If (Me._escompte.Equals(value) = False) Then
                Me._escompte = value
            End If
        End Set
    End Property

    <Column(Storage:="_taxePara", DbType:="Decimal(5,2)")> _
    Public Property taxePara() As System.Nullable(Of Decimal)
        Get
            Return Me._taxePara
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If (Me._taxePara.Equals(value) = False) Then
                Me._taxePara = value
            End If
        End Set
    End Property
End Class
''' <summary>
''' One row per link between a Reglement and an invoice id, carrying the amount in montant; idFact
''' is a bare integer with no mapped association.
''' </summary>
<Table(Name:="dbo.Regl_Fact")> _
Public Class Regl_Fact
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' One shared instance is reused for every PropertyChanging event, so listeners are told that
    ''' something is about to change but never which property.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _id As Integer

    Private _idRegl As Integer

    Private _idFact As Integer

    Private _montant As Decimal

    ''' <summary>
    ''' Holds the parent Reglement; it is filled either by loading through the association or by
    ''' assignment through the Reglement property.
    ''' </summary>
    Private _Reglement As EntityRef(Of Reglement)

    Public Sub New()
        MyBase.New()
        ' The EntityRef starts with no loaded or assigned value, which is what lets idRegl be set
        ' freely on a fresh object.
        Me._Reglement = New EntityRef(Of Reglement)()
    End Sub

    ''' <summary>
    ''' The database generates this key; AutoSync.OnInsert makes the DataContext copy the generated
    ''' value back into _id after an insert.
    ''' </summary>
    <Column(Storage:="_id", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
    Public Property id() As Integer
        Get
            Return Me._id
        End Get
        Set(ByVal value As Integer)
            If ((Me._id = value) _
                        = False) Then
                ' PropertyChanging must fire before the field changes so a tracking DataContext
                ' can record the original value first.
                Me.SendPropertyChanging()
                Me._id = value
                Me.SendPropertyChanged("id")
            End If
        End Set
    End Property

    <Column(Storage:="_idRegl", DbType:="Int NOT NULL")> _
    Public Property idRegl() As Integer
        Get
            Return Me._idRegl
        End Get
        Set(ByVal value As Integer)
            If ((Me._idRegl = value) _
                        = False) Then
                ' Once the parent reference has been loaded or assigned, the raw key may not
                ' change on its own, because it would disagree with the referenced entity; change
                ' the Reglement property instead, which rewrites _idRegl itself.
                If Me._Reglement.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging()
                Me._idRegl = value
                Me.SendPropertyChanged("idRegl")
            End If
        End Set
    End Property

    <Column(Storage:="_idFact", DbType:="Int NOT NULL")> _
    Public Property idFact() As Integer
        Get
            Return Me._idFact
        End Get
        Set(ByVal value As Integer)
            If ((Me._idFact = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._idFact = value
                Me.SendPropertyChanged("idFact")
            End If
        End Set
    End Property

    <Column(Storage:="_montant", DbType:="Decimal(19,2) NOT NULL")> _
    Public Property montant() As Decimal
        Get
            Return Me._montant
        End Get
        Set(ByVal value As Decimal)
            If ((Me._montant = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._montant = value
                Me.SendPropertyChanged("montant")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The foreign-key side of the link: ThisKey idRegl on this row matches OtherKey id on
    ''' Reglement.
    ''' </summary>
    <Association(Name:="Reglement_Regl_Fact", Storage:="_Reglement", ThisKey:="idRegl", OtherKey:="id", IsForeignKey:=True)> _
    Public Property Reglement() As Reglement
        Get
            Return Me._Reglement.Entity
        End Get
        Set(ByVal value As Reglement)
            Dim previousValue As Reglement = Me._Reglement.Entity
            ' Also proceeds when the value is unchanged but nothing was ever loaded or assigned,
            ' so assigning Nothing to a new object still marks the reference as assigned.
            If ((Object.Equals(previousValue, value) = False) _
                        OrElse (Me._Reglement.HasLoadedOrAssignedValue = False)) Then
                Me.SendPropertyChanging()
                ' The reference is cleared before Remove, because Remove calls
                ' Reglement.detach_Regl_Fact, which sets this property to Nothing; with the entity
                ' already Nothing that nested call finds old and new equal, sees the reference
                ' assigned, and does nothing, so the setter does not recurse.
                If (Not (previousValue) Is Nothing) Then
                    Me._Reglement.Entity = Nothing
                    previousValue.Regl_Fact.Remove(Me)
                End If
                ' The new entity is stored before Add for the same reason: the attach callback
                ' sets this property back to the same value and finds nothing to do.
                Me._Reglement.Entity = value
                If (Not (value) Is Nothing) Then
                    value.Regl_Fact.Add(Me)
                    ' The field is written directly because going through the idRegl setter would
                    ' throw, the reference now having an assigned value; for example, a Reglement
                    ' with id 7 leaves idRegl at 7.
                    Me._idRegl = value.id
                Else
                    ' Detaching from any parent leaves the key at 0.
                    Me._idRegl = 0
                End If
                Me.SendPropertyChanged("Reglement")
            End If
        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        ' Raised only when a handler is subscribed, so an untracked object pays nothing for
        ' notifications.
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            ' Unlike the changing event, each changed event gets new arguments carrying the
            ' property name passed by the setter.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

''' <summary>
''' A payment row that owns a collection of Regl_Fact links through id and points to a FournMag
''' through idClient.
''' </summary>
<Table(Name:="dbo.Reglement")> _
Public Class Reglement
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _id As Integer

    Private _idClient As Integer

    Private _montant As Decimal

    Private _idModeRegl As Integer

    Private _dateSaisie As Date

    Private _dateEncaissement As Date

    Private _numRemise As Integer

    ''' <summary>
    ''' Child links whose idRegl equals this id; the collection's add and remove callbacks keep each
    ''' child's back-reference in step.
    ''' </summary>
    Private _Regl_Fact As EntitySet(Of Regl_Fact)

    Private _FournMag As EntityRef(Of FournMag)

    Public Sub New()
        MyBase.New()
        ' The callbacks are wired here so that every Add or Remove on Regl_Fact goes through
        ' attach_Regl_Fact or detach_Regl_Fact.
        Me._Regl_Fact = New EntitySet(Of Regl_Fact)(AddressOf Me.attach_Regl_Fact, AddressOf Me.detach_Regl_Fact)
        Me._FournMag = New EntityRef(Of FournMag)()
    End Sub

    <Column(Storage:="_id", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)> _
    Public Property id() As Integer
        Get
            Return Me._id
        End Get
        Set(ByVal value As Integer)
            If ((Me._id = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._id = value
                Me.SendPropertyChanged("id")
            End If
        End Set
    End Property

    <Column(Storage:="_idClient", DbType:="Int NOT NULL")> _
    Public Property idClient() As Integer
        Get
            Return Me._idClient
        End Get
        Set(ByVal value As Integer)
            If ((Me._idClient = value) _
                        = False) Then
                ' Same rule as Regl_Fact.idRegl: once FournMag is loaded or assigned, the client
                ' key can only change through the FournMag property.
                If Me._FournMag.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException()
                End If
                Me.SendPropertyChanging()
                Me._idClient = value
                Me.SendPropertyChanged("idClient")
            End If
        End Set
    End Property

    <Column(Storage:="_montant", DbType:="Decimal(19,2) NOT NULL")> _
    Public Property montant() As Decimal
        Get
            Return Me._montant
        End Get
        Set(ByVal value As Decimal)
            If ((Me._montant = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._montant = value
                Me.SendPropertyChanged("montant")
            End If
        End Set
    End Property

    <Column(Storage:="_idModeRegl", DbType:="Int NOT NULL")> _
    Public Property idModeRegl() As Integer
        Get
            Return Me._idModeRegl
        End Get
        Set(ByVal value As Integer)
            If ((Me._idModeRegl = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._idModeRegl = value
                Me.SendPropertyChanged("idModeRegl")
            End If
        End Set
    End Property

    ''' <summary>
    ''' SmallDateTime keeps only minutes and covers roughly the years 1900 to 2079, so finer or
    ''' out-of-range Date values cannot be stored as they are.
    ''' </summary>
    <Column(Storage:="_dateSaisie", DbType:="SmallDateTime NOT NULL")> _
    Public Property dateSaisie() As Date
        Get
            Return Me._dateSaisie
        End Get
        Set(ByVal value As Date)
            If ((Me._dateSaisie = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._dateSaisie = value
                Me.SendPropertyChanged("dateSaisie")
            End If
        End Set
    End Property

    <Column(Storage:="_dateEncaissement", DbType:="SmallDateTime NOT NULL")> _
    Public Property dateEncaissement() As Date
        Get
            Return Me._dateEncaissement
        End Get
        Set(ByVal value As Date)
            If ((Me._dateEncaissement = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._dateEncaissement = value
                Me.SendPropertyChanged("dateEncaissement")
            End If
        End Set
    End Property

    <Column(Storage:="_numRemise", DbType:="Int NOT NULL")> _
    Public Property numRemise() As Integer
        Get
            Return Me._numRemise
        End Get
        Set(ByVal value As Integer)
            If ((Me._numRemise = value) _
                        = False) Then
                Me.SendPropertyChanging()
                Me._numRemise = value
                Me.SendPropertyChanged("numRemise")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The parent side of the same named association; it has no IsForeignKey, because the key lives
    ''' on Regl_Fact.
    ''' </summary>
    <Association(Name:="Reglement_Regl_Fact", Storage:="_Regl_Fact", ThisKey:="id", OtherKey:="idRegl")> _
    Public Property Regl_Fact() As EntitySet(Of Regl_Fact)
        Get
            Return Me._Regl_Fact
        End Get
        Set(ByVal value As EntitySet(Of Regl_Fact))
            ' Assign replaces the contents of the existing set rather than swapping the set
            ' object, so items that leave or enter the set still pass through the detach and
            ' attach callbacks.
            Me._Regl_Fact.Assign(value)
        End Set
    End Property

    ''' <summary>
    ''' The foreign-key side of the link to FournMag: idClient on this row matches id on FournMag.
    ''' </summary>
    <Association(Name:="FournMag_Reglement", Storage:="_FournMag", ThisKey:="idClient", OtherKey:="id", IsForeignKey:=True)> _
    Public Property FournMag() As FournMag
        Get
            Return Me._FournMag.Entity
        End Get
        Set(ByVal value As FournMag)
            Dim previousValue As FournMag = Me._FournMag.Entity
            ' Same guard as Regl_Fact.Reglement: it also runs when the value is unchanged but
            ' nothing was loaded or assigned yet.
            If ((Object.Equals(previousValue, value) = False) _
                        OrElse (Me._FournMag.HasLoadedOrAssignedValue = False)) Then
                Me.SendPropertyChanging()
                ' The reference is cleared before this row is removed from the old FournMag's
                ' Reglement collection, following the same order as Regl_Fact.Reglement.
                If (Not (previousValue) Is Nothing) Then
                    Me._FournMag.Entity = Nothing
                    previousValue.Reglement.Remove(Me)
                End If
                Me._FournMag.Entity = value
                If (Not (value) Is Nothing) Then
                    value.Reglement.Add(Me)
                    ' The field is written directly because the idClient setter would throw once
                    ' the reference is assigned; a FournMag with id 12 gives idClient 12, and
                    ' Nothing gives 0.
                    Me._idClient = value.id
                Else
                    Me._idClient = 0
                End If
                Me.SendPropertyChanged("FournMag")
            End If
        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub

    ''' <summary>
    ''' Runs when a child is added to Regl_Fact; assigning the back-reference makes the child's
    ''' setter store this Reglement and copy this id into its idRegl.
    ''' </summary>
    Private Sub attach_Regl_Fact(ByVal entity As Regl_Fact)
        Me.SendPropertyChanging()
        entity.Reglement = Me
    End Sub

    Private Sub detach_Regl_Fact(ByVal entity As Regl_Fact)
        ' Runs when a child is removed; the child's setter then clears its reference and sets its
        ' idRegl to 0.
        Me.SendPropertyChanging()
        entity.Reglement = Nothing
    End Sub
End Class
