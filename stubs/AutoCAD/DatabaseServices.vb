' Tient lieu de l'API .NET d'AutoCAD (Autodesk.AutoCAD.DatabaseServices) : un dessin en mémoire
' et ses présentations, avec les seuls membres qu'appelle le plug-in.
Namespace Autodesk.AutoCAD.DatabaseServices

    Public Enum OpenMode
        ForRead = 0
        ForWrite = 1
    End Enum

    ' L'identifiant mène directement à l'objet du dessin en mémoire.
    Public Structure ObjectId
        Friend Objet As DBObject
    End Structure

    Public Class DBObject
    End Class

    Public Class Layout
        Inherits DBObject
        Public Property LayoutName As String
    End Class

    Public Structure DBDictionaryEntry
        Public ReadOnly Property Key As String
        Public ReadOnly Property Value As ObjectId

        Public Sub New(ByVal nom As String, ByVal id As ObjectId)
            Key = nom
            Value = id
        End Sub
    End Structure

    ' Dictionnaire des présentations : chaque entrée, un DBDictionaryEntry, donne le nom (Key)
    ' et l'ObjectId (Value).
    Public Class DBDictionary
        Inherits DBObject
        Implements IEnumerable
        Friend ReadOnly Liste As New List(Of Layout)

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Liste.Select(Function(p) New DBDictionaryEntry(p.LayoutName, New ObjectId With {.Objet = p})).GetEnumerator()
        End Function
    End Class

    Public Class Database
        Implements IDisposable
        Friend ReadOnly Presentations As New DBDictionary
        Friend Courante As New Layout With {.LayoutName = "Model"}

        ' Un nouveau dessin ne tient que la présentation Model, qui est courante.
        Public Sub New()
            Presentations.Liste.Add(Courante)
        End Sub

        Public ReadOnly Property LayoutDictionaryId As ObjectId
            Get
                Return New ObjectId With {.Objet = Presentations}
            End Get
        End Property

        Private Libere As Boolean

        ' Un dessin libéré est détruit : il ne sert plus, même s'il appartient à un document ouvert.
        Public ReadOnly Property TransactionManager As TransactionManager
            Get
                If Libere Then Throw New ObjectDisposedException("Database")
                Return New TransactionManager
            End Get
        End Property

        Public Sub Dispose() Implements IDisposable.Dispose
            Libere = True
        End Sub
    End Class

    Public Class TransactionManager
        Public Function StartTransaction() As Transaction
            Return New Transaction
        End Function
    End Class

    ' Les objets en mémoire sont lus et modifiés sur place : valider ou libérer n'a rien à faire.
    Public Class Transaction
        Implements IDisposable

        Public Function GetObject(ByVal id As ObjectId, ByVal mode As OpenMode) As DBObject
            Return id.Objet
        End Function

        Public Sub Commit()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public NotInheritable Class HostApplicationServices
        Public Shared Property WorkingDatabase As Database
    End Class

    ' Le gestionnaire des présentations agit sur le dessin de travail.
    Public Class LayoutManager
        Public Shared ReadOnly Property Current As New LayoutManager

        Public Property CurrentLayout As String
            Get
                Return HostApplicationServices.WorkingDatabase.Courante.LayoutName
            End Get
            Set(ByVal value As String)
                Dim presentation As Layout = HostApplicationServices.WorkingDatabase.Presentations.Liste.Find(Function(p) p.LayoutName = value)
                If presentation Is Nothing Then Throw New ArgumentException("Présentation inconnue : " & value)
                HostApplicationServices.WorkingDatabase.Courante = presentation
            End Set
        End Property

        ' Model compte parmi les présentations.
        Public ReadOnly Property LayoutCount As Integer
            Get
                Return HostApplicationServices.WorkingDatabase.Presentations.Liste.Count
            End Get
        End Property

        Public Function CreateLayout(ByVal nom As String) As ObjectId
            Dim presentation As New Layout With {.LayoutName = nom}
            HostApplicationServices.WorkingDatabase.Presentations.Liste.Add(presentation)
            Return New ObjectId With {.Objet = presentation}
        End Function
    End Class

End Namespace
