' Tient lieu de l'API .NET d'AutoCAD (Autodesk.AutoCAD.ApplicationServices) : les documents
' ouverts, chacun avec son dessin en mémoire.
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput

Namespace Autodesk.AutoCAD.ApplicationServices

    Public NotInheritable Class Application
        Public Shared ReadOnly Property DocumentManager As New DocumentCollection
    End Class

    Public Class DocumentCollection
        Public Property MdiActiveDocument As Document

        ' Ouvre un nouveau dessin, qui devient le document actif et le dessin de travail.
        Public Function Add() As Document
            MdiActiveDocument = New Document
            HostApplicationServices.WorkingDatabase = MdiActiveDocument.Database
            Return MdiActiveDocument
        End Function
    End Class

    Public Class Document
        Public ReadOnly Property Database As New Database
        Public ReadOnly Property Editor As New Editor

        Public Function LockDocument() As DocumentLock
            Return New DocumentLock
        End Function
    End Class

    ' Un seul fil travaille ici sur le dessin : le verrou n'a rien à retenir.
    Public Class DocumentLock
        Implements IDisposable

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
