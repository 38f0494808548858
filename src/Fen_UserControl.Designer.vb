<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Fen_UserControl
    Inherits System.Windows.Forms.UserControl

    'UserControl remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ListBox_ListeDesPresentation = New System.Windows.Forms.ListBox()
        Me.Label_NombreDePresentation = New System.Windows.Forms.Label()
        Me.Label_NomPresentation = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LinkLabel_Site = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'ListBox_ListeDesPresentation
        '
        Me.ListBox_ListeDesPresentation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ListBox_ListeDesPresentation.FormattingEnabled = True
        Me.ListBox_ListeDesPresentation.Location = New System.Drawing.Point(6, 96)
        Me.ListBox_ListeDesPresentation.MinimumSize = New System.Drawing.Size(206, 381)
        Me.ListBox_ListeDesPresentation.Name = "ListBox_ListeDesPresentation"
        Me.ListBox_ListeDesPresentation.Size = New System.Drawing.Size(206, 381)
        Me.ListBox_ListeDesPresentation.TabIndex = 1
        '
        'Label_NombreDePresentation
        '
        Me.Label_NombreDePresentation.Location = New System.Drawing.Point(8, 78)
        Me.Label_NombreDePresentation.Name = "Label_NombreDePresentation"
        Me.Label_NombreDePresentation.Size = New System.Drawing.Size(37, 14)
        Me.Label_NombreDePresentation.TabIndex = 2
        '
        'Label_NomPresentation
        '
        Me.Label_NomPresentation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_NomPresentation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_NomPresentation.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_NomPresentation.ForeColor = System.Drawing.Color.Gray
        Me.Label_NomPresentation.Location = New System.Drawing.Point(6, 40)
        Me.Label_NomPresentation.Name = "Label_NomPresentation"
        Me.Label_NomPresentation.Size = New System.Drawing.Size(206, 32)
        Me.Label_NomPresentation.TabIndex = 3
        Me.Label_NomPresentation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(7, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(205, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Les Cahiers d'AutoCAD N°52"
        '
        'LinkLabel_Site
        '
        Me.LinkLabel_Site.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LinkLabel_Site.AutoSize = True
        Me.LinkLabel_Site.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel_Site.Location = New System.Drawing.Point(22, 16)
        Me.LinkLabel_Site.Name = "LinkLabel_Site"
        Me.LinkLabel_Site.Size = New System.Drawing.Size(174, 15)
        Me.LinkLabel_Site.TabIndex = 5
        Me.LinkLabel_Site.TabStop = True
        Me.LinkLabel_Site.Text = "www.zenvator-alvenia.example"
        '
        'Fen_UserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Controls.Add(Me.LinkLabel_Site)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label_NomPresentation)
        Me.Controls.Add(Me.Label_NombreDePresentation)
        Me.Controls.Add(Me.ListBox_ListeDesPresentation)
        Me.MaximumSize = New System.Drawing.Size(223, 500)
        Me.MinimumSize = New System.Drawing.Size(223, 500)
        Me.Name = "Fen_UserControl"
        Me.Size = New System.Drawing.Size(219, 496)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListBox_ListeDesPresentation As System.Windows.Forms.ListBox
    Friend WithEvents Label_NombreDePresentation As System.Windows.Forms.Label
    Friend WithEvents Label_NomPresentation As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel_Site As System.Windows.Forms.LinkLabel

End Class
