' Tient lieu d'AutoCAD qui ouvre un dessin, charge un plug-in et lance une commande tapée.
' Usage : mono AutoCAD.exe <plug-in.dll> <commande> [présentation ...]
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Runtime

Module Hote
    Sub Main(ByVal args As String())
        Dim dessin As Document = Application.DocumentManager.Add()
        For Each nom As String In args.Skip(2)
            LayoutManager.Current.CreateLayout(nom)
        Next
        Dim commande = (From classe In Reflection.Assembly.LoadFrom(args(0)).GetTypes(), methode In classe.GetMethods()
                        Let attribut = CType(Attribute.GetCustomAttribute(methode, GetType(CommandMethodAttribute)), CommandMethodAttribute)
                        Where attribut IsNot Nothing AndAlso String.Equals(attribut.GlobalName, args(1), StringComparison.OrdinalIgnoreCase)
                        Select methode).FirstOrDefault()
        If commande Is Nothing Then
            dessin.Editor.WriteMessage("Commande inconnue """ & args(1) & """." & vbLf)
            Return
        End If
        commande.Invoke(If(commande.IsStatic, Nothing, Activator.CreateInstance(commande.DeclaringType)), Nothing)
        ' Unlike AutoCAD, this host ends after the command unless a form is open, then runs the
        ' first form's loop.
        If System.Windows.Forms.Application.OpenForms.Count > 0 Then System.Windows.Forms.Application.Run(System.Windows.Forms.Application.OpenForms(0))
    End Sub
End Module
