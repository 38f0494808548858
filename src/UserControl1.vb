' Shows the layouts of the active AutoCAD drawing in a list box and switches the current layout
' when an entry is double-clicked. RemplissageListe reads every layout name from the working
' database's layout dictionary and sets the two labels from the layout manager. A double-click
' passes the selected name to ActivationPresentation, which makes that layout current and
' regenerates the view. The list must be filled first, since activation only uses names already in
' it.
Imports System
Imports System.Collections.Generic
Imports System.ComponentModel

Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput

Partial Public Class UserControl1

    Private Sub ListBox_ListeDesPresentation_DoubleClic(ByVal sender As Object, ByVal e As EventArgs) Handles ListBox_ListeDesPresentation.DoubleClick
        ' SelectedIndex is -1 when the double-click lands on no item, so nothing is activated.
        If ListBox_ListeDesPresentation.SelectedIndex < 0 Then Exit Sub
        Dim item As String = ListBox_ListeDesPresentation.Items(ListBox_ListeDesPresentation.SelectedIndex).ToString
        Me.ActivationPresentation(item)
    End Sub
    Public Sub ActivationPresentation(ByVal NomPresenation As String)
        ' Activations de la presentation séléctionner
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        ' The document is locked because the change comes from a control event rather than from a
        ' command.
        Using doclock As DocumentLock = Application.DocumentManager.MdiActiveDocument.LockDocument

            Dim db As Database = Application.DocumentManager.MdiActiveDocument.Database
                Using tr As Transaction = db.TransactionManager.StartTransaction
                    Dim lm As LayoutManager = LayoutManager.Current
                    lm.CurrentLayout = NomPresenation
                    Me.Label_NomPresentation.Text = NomPresenation
                    ' This count is the list's item count, so it reflects the last
                    ' RemplissageListe call, not a fresh read of the drawing.
                    Me.Label_NombreDePresentation.Text = Me.ListBox_ListeDesPresentation.Items.Count.ToString

                    tr.Commit()
                    ed.Regen()


                End Using
        End Using
    End Sub
    Public Sub RemplissageListe()
        '   ----------- Procedure de remplissage de la liste presentation ---------
        Dim ed As Editor
        Dim acTrans As Transaction
        ' The list is cleared before the Try block, so an error leaves it empty or only partly
        ' filled.
        Me.ListBox_ListeDesPresentation.Items.Clear()

        Try

            Dim acCurDb As Database
            acCurDb = HostApplicationServices.WorkingDatabase
            acTrans = acCurDb.TransactionManager.StartTransaction()

            ed = Application.DocumentManager.MdiActiveDocument.Editor

            ' list the names of all layouts by accessing the layout Dictionary
            Dim lm As LayoutManager
            lm = LayoutManager.Current
            Me.Label_NomPresentation.Text = lm.CurrentLayout
            Me.Label_NombreDePresentation.Text = lm.LayoutCount.ToString

            'layout
            Dim acLayoutDict As DBDictionary
            acLayoutDict = acTrans.GetObject(acCurDb.LayoutDictionaryId, OpenMode.ForRead)

            For Each item As DBDictionaryEntry In acLayoutDict
                Dim acLayout As Layout
                ' Each dictionary entry's Value is the ObjectId of a Layout, so the model layout
                ' is listed too.
                acLayout = acTrans.GetObject(item.Value, OpenMode.ForRead)

                Me.ListBox_ListeDesPresentation.Items.Add(acLayout.LayoutName)
            Next

            acTrans.Commit()

        Catch ex As Exception
            ' Errors are written to the command line, when there is an editor, instead of being passed
            ' to the caller.
            If ed IsNot Nothing Then ed.WriteMessage(ex.ToString)

        Finally
            ' Disposing an uncommitted transaction aborts it, so a failed read still ends the
            ' transaction.
            If acTrans IsNot Nothing Then acTrans.Dispose()
        End Try
    End Sub

    Private Sub UserControl1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Label1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label1.Click

    End Sub

    Private Sub LinkLabel_site_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles LinkLabel_Site.LinkClicked
        ' Process.Start hands the web address to the shell, which opens it in the default browser.
        System.Diagnostics.Process.Start("http://www.palette-auteur.example/")
    End Sub
End Class
