' Palette control that lists the drawing's layouts and switches the current layout when one is
' double-clicked. RemplissageListe fills the list and the two labels from the layout dictionary.
' The double-click handler passes the selected name to ActivationPresentation, which locks the
' active document, makes that layout current, refreshes the labels and regenerates the display.
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry

Public Class Fen_UserControl

    'Sous Routine de fonctionnement
    ' --------------------------------------------------------
    Private Sub ListBox_ListeDesPresentation_DoubleClic(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox_ListeDesPresentation.DoubleClick
        ' SelectedIndex is -1 when the double-click lands on no item, so this exit keeps the Items
        ' lookup in range.
        If Me.ListBox_ListeDesPresentation.SelectedIndex < 0 Then Exit Sub
        Dim Choixselectionne As String = Me.ListBox_ListeDesPresentation.Items.Item(Me.ListBox_ListeDesPresentation.SelectedIndex).ToString
        ActivationPresentation(Choixselectionne)
    End Sub
    'Activation de l'onglet de presentation
    ' --------------------------------------------------------
    Sub ActivationPresentation(ByVal NomPresenation As String)
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        ' A palette runs outside any command, so the document must be locked before the current
        ' layout can be changed.
        Using Application.DocumentManager.MdiActiveDocument.LockDocument
            Dim acDB As Database = Application.DocumentManager.MdiActiveDocument.Database
                Using myT As Transaction = acDB.TransactionManager.StartTransaction()
                    Dim myLayoutMgr As LayoutManager = LayoutManager.Current
                    myLayoutMgr.CurrentLayout = NomPresenation
                    Me.Label_NomPresentation.Text = NomPresenation
                    ' This count comes from the list items, while RemplissageListe uses
                    ' LayoutManager.LayoutCount, so the two agree only while the list is up to
                    ' date.
                    Me.Label_NombreDePresentation.Text = ListBox_ListeDesPresentation.Items.Count.ToString
                    myT.Commit()
                    ' The regen runs after the commit so that the screen shows the newly current
                    ' layout.
                    ed.Regen()
                End Using
        End Using
    End Sub

    'Sous Routine de definition et remplissage de la listBox 
    ' --------------------------------------------------------
    Sub RemplissageListe()
        ' Clearing first means repeated calls rebuild the list instead of appending duplicate
        ' names.
        ListBox_ListeDesPresentation.Items.Clear()
        Dim mydb As Database
        Dim acEd As Editor
        Dim myDBDictionaryEntry As DBDictionaryEntry
        Dim acLayoutMgr As LayoutManager
        Dim myPlo As Layout
        Dim myDBDictionary As DBDictionary
        Dim myT As Transaction
        Try
            mydb = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
            myT = mydb.TransactionManager.StartTransaction()
            acEd = Application.DocumentManager.MdiActiveDocument.Editor
            acLayoutMgr = LayoutManager.Current
            Label_NomPresentation.Text = acLayoutMgr.CurrentLayout
            Label_NombreDePresentation.Text = acLayoutMgr.LayoutCount.ToString
            myDBDictionary = CType(myT.GetObject(mydb.LayoutDictionaryId, OpenMode.ForRead), DBDictionary)
            ' The layout dictionary also holds the Model entry, so model space appears in the list
            ' beside the paper layouts.
            For Each myDBDictionaryEntry In myDBDictionary
                myPlo = CType(myT.GetObject(myDBDictionaryEntry.Value, OpenMode.ForRead), Layout)
                Me.ListBox_ListeDesPresentation.Items.Add(myPlo.LayoutName)
            Next
            myT.Commit()
        Catch ex As System.Exception
            ' If the failure happens before the editor is obtained, nothing is reported.
            If acEd IsNot Nothing Then acEd.WriteMessage(ex.ToString)
        Finally
            ' If an exception skips Commit, disposing here aborts the transaction, which only read
            ' objects.
            If myT IsNot Nothing Then myT.Dispose()
        End Try
    End Sub

    'Information sur l'éditeur de la palette
    ' --------------------------------------------------------
    Private Sub LinkLabel_site_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_Site.LinkClicked
        ' Opens the publisher's web page with the shell's default handler.
        System.Diagnostics.Process.Start("http://www.zenvator-alvenia.example/")
    End Sub
End Class
