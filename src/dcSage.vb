Imports System.Data.Linq.Mapping

''' <summary>
''' The host's database as the module sees it, on the host's open connection.
''' </summary>
Partial Public Class dcSageDataContext
    Inherits DataContext

    ''' <summary>
    ''' One attribute-based mapping is shared by every context and built once for the type, not once
    ''' per export. It reads the Table, Column and Association attributes on the row classes below.
    ''' </summary>
    Private Shared mappingSource As MappingSource = New AttributeMappingSource()

    Public Sub New(ByVal connection As IDbConnection)
        ' Queries run on the connection passed in, not on one built from a connection string.
        ' Export passes the host's open gTxMgr.cx.
        MyBase.New(connection, mappingSource)
    End Sub

    Public ReadOnly Property Categories() As Table(Of Categorie)
        Get
            Return Me.GetTable(Of Categorie)()
        End Get
    End Property

    Public ReadOnly Property SousCategories() As Table(Of SousCategorie)
        Get
            Return Me.GetTable(Of SousCategorie)()
        End Get
    End Property

    Public ReadOnly Property Models() As Table(Of Model)
        Get
            Return Me.GetTable(Of Model)()
        End Get
    End Property

    Public ReadOnly Property FournMags() As Table(Of FournMag)
        Get
            Return Me.GetTable(Of FournMag)()
        End Get
    End Property

    ''' <summary>
    ''' Each row is one invoice line. Export filters these by store, type, date and the exported
    ''' flag, then groups them by id into invoices.
    ''' </summary>
    Public ReadOnly Property SAGE_Factures() As Table(Of SAGE_Facture)
        Get
            Return Me.GetTable(Of SAGE_Facture)()
        End Get
    End Property

    ''' <summary>
    ''' Export filters payments on dateEncaissement and reads each one's Regl_Fact links and its
    ''' FournMag name as the entry label.
    ''' </summary>
    Public ReadOnly Property Reglements() As Table(Of Reglement)
        Get
            Return Me.GetTable(Of Reglement)()
        End Get
    End Property

    ''' <summary>
    ''' Export does not query this table directly. It reaches the links through each Reglement's
    ''' Regl_Fact.
    ''' </summary>
    Public ReadOnly Property Regl_Facts() As Table(Of Regl_Fact)
        Get
            Return Me.GetTable(Of Regl_Fact)()
        End Get
    End Property
End Class

''' <summary>
''' A product category and its sales accounts. Id 0 is the "no category" row.
''' </summary>
<Table(Name:="dbo.Categorie")> _
Public Class Categorie
    ''' <summary>
    ''' The primary key is how the DataContext tells rows apart and keeps one object per row.
    ''' </summary>
    <Column(DbType:="Int NOT NULL", IsPrimaryKey:=True)> _
    Public Property id() As Integer
    ''' <summary>
    ''' With CanBeNull False, LINQ to SQL treats the name as non-nullable, matching the NOT NULL
    ''' column.
    ''' </summary>
    <Column(DbType:="VarChar(50) NOT NULL", CanBeNull:=False)> _
    Public Property Nom() As String
    ''' <summary>
    ''' Accounts hold at most 13 characters, the width that PnmLine fits the general and third-party
    ''' account columns to.
    ''' </summary>
    <Column(DbType:="VarChar(13)")> _
    Public Property CompteNat() As String
    <Column(DbType:="VarChar(13)")> _
    Public Property CompteExport() As String
    <Column(DbType:="VarChar(13)")> _
    Public Property CompteCE() As String
    <Column(DbType:="VarChar(13)")> _
    Public Property CompteFRExo() As String
End Class

<Table(Name:="dbo.SousCategorie")> _
Public Class SousCategorie
    <Column(DbType:="Int NOT NULL", IsPrimaryKey:=True)> _
    Public Property id() As Integer
    <Column(DbType:="VarChar(50) NOT NULL", CanBeNull:=False)> _
    Public Property nom() As String
End Class

''' <summary>
''' A product model: its category, sub-category and supplier (a FournMag of Type 1), and its own
''' sales accounts.
''' </summary>
<Table(Name:="dbo.Model")> _
Public Class Model
    <Column(DbType:="Int NOT NULL", IsPrimaryKey:=True)> _
    Public Property id() As Integer
    <Column(DbType:="VarChar(25) NOT NULL", CanBeNull:=False)> _
    Public Property nom() As String
    ''' <summary>
    ''' The category, sub-category and supplier ids are plain columns with no Association, so a
    ''' query must join them itself.
    ''' </summary>
    <Column(DbType:="Int NOT NULL")> _
    Public Property idCateg() As Integer
    <Column(DbType:="Int NOT NULL")> _
    Public Property idSousCateg() As Integer
    <Column(DbType:="Int NOT NULL")> _
    Public Property idFourn() As Integer
    <Column(DbType:="VarChar(13)")> _
    Public Property compteNat() As String
    <Column(DbType:="VarChar(13)")> _
    Public Property compteExport() As String
    <Column(DbType:="VarChar(13)")> _
    Public Property compteCE() As String
    <Column(DbType:="VarChar(13)")> _
    Public Property compteFRExo() As String
End Class

''' <summary>
''' A third party or store: Type 0 customer, 1 supplier, 2 store. Reglement lists a customer's
''' payments, kept in step with Reglement.FournMag.
''' </summary>
<Table(Name:="dbo.FournMag")> _
Public Class FournMag

    ''' <summary>
    ''' This is the backing store named by the association's Storage. LINQ to SQL fills it with the
    ''' payments whose idClient equals this id.
    ''' </summary>
    Private _Reglement As EntitySet(Of Reglement)

    Public Sub New()
        MyBase.New()
        ' The callbacks run when a payment is added to or removed from the set, keeping its
        ' FournMag side in step.
        Me._Reglement = New EntitySet(Of Reglement)(AddressOf Me.attach_Reglement, AddressOf Me.detach_Reglement)
    End Sub

    <Column(DbType:="Int NOT NULL", IsPrimaryKey:=True)> _
    Public Property id() As Integer
    <Column(DbType:="TinyInt NOT NULL")> _
    Public Property Type() As Byte
    <Column(DbType:="VarChar(50) NOT NULL", CanBeNull:=False)> _
    Public Property raison_sociale() As String

    ''' <summary>
    ''' A payment belongs to the FournMag whose id equals its idClient. Export uses that row's
    ''' raison_sociale as the payment label.
    ''' </summary>
    <Association(Name:="FournMag_Reglement", Storage:="_Reglement", ThisKey:="id", OtherKey:="idClient")> _
    Public Property Reglement() As EntitySet(Of Reglement)
        Get
            Return Me._Reglement
        End Get
        Set(ByVal value As EntitySet(Of Reglement))
            ' Assign copies value's items into the existing set instead of replacing it, so the
            ' attach and detach callbacks stay in force.
            Me._Reglement.Assign(value)
        End Set
    End Property

    Private Sub attach_Reglement(ByVal entity As Reglement)
        ' Points the added payment back at this third party.
        entity.FournMag = Me
    End Sub

    Private Sub detach_Reglement(ByVal entity As Reglement)
        ' Clears the back-reference of a payment removed from this set.
        entity.FournMag = Nothing
    End Sub
End Class
