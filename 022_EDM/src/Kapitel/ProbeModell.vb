' Entity Framework object context for the ProbeModell container: every constructor turns on lazy
' loading, and the KundenMenge set is built on first access and then cached.
Imports System.Data.Objects
Imports System.Data.EntityClient

Namespace Kapitel
Partial Public Class ProbeModell
    Inherits ObjectContext

    Public Sub New()
        ' The name= form looks up the connection string in the application configuration file.
        MyBase.New("name=ProbeModell", "ProbeModell")
        ContextOptions.LazyLoadingEnabled = True
    End Sub

    Public Sub New(ByVal connectionString As String)
        MyBase.New(connectionString, "ProbeModell")
        ContextOptions.LazyLoadingEnabled = True
    End Sub

    Public Sub New(ByVal connection As EntityConnection)
        MyBase.New(connection, "ProbeModell")
        ContextOptions.LazyLoadingEnabled = True
    End Sub

    Public ReadOnly Property KundenMenge() As ObjectSet(Of Kunden)
        Get
            If (_KundenMenge Is Nothing) Then
                _KundenMenge = MyBase.CreateObjectSet(Of Kunden)("KundenMenge")
            End If
            Return _KundenMenge
        End Get
    End Property
    Private _KundenMenge As ObjectSet(Of Kunden)

    Public Sub AddToKundenMenge(ByVal kunden As Kunden)
        ' This marks the entity as Added only; the database is not written until SaveChanges is
        ' called.
        MyBase.AddObject("KundenMenge", kunden)
    End Sub

End Class


End Namespace
