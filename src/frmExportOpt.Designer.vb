<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExportOpt
    Inherits Syvoza.slBase.frmBaseDlg

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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
        Me.elemSel = New Syvoza.slCommun.ucBaseElemSel()
        Me.btCancel = New System.Windows.Forms.Button()
        Me.btOK = New System.Windows.Forms.Button()
        Me.chkIncludeExport = New System.Windows.Forms.CheckBox()
        Me.DateSel = New Syvoza.slCommun.ucDateRange()
        Me.SuspendLayout()
        '
        'elemSel
        '
        Me.elemSel.LabelVisibility = True
        Me.elemSel.Location = New System.Drawing.Point(15, 12)
        Me.elemSel.MonoSelectionId = 0
        Me.elemSel.Name = "elemSel"
        Me.elemSel.SingleSelection = False
        Me.elemSel.Size = New System.Drawing.Size(332, 20)
        Me.elemSel.TabIndex = 0
        Me.elemSel.Title = "Magasins"
        '
        'btCancel
        '
        Me.btCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btCancel.Location = New System.Drawing.Point(272, 120)
        Me.btCancel.Name = "btCancel"
        Me.btCancel.Size = New System.Drawing.Size(75, 23)
        Me.btCancel.TabIndex = 4
        Me.btCancel.Text = "Annuler"
        Me.btCancel.UseVisualStyleBackColor = True
        '
        'btOK
        '
        Me.btOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btOK.Location = New System.Drawing.Point(172, 120)
        Me.btOK.Name = "btOK"
        Me.btOK.Size = New System.Drawing.Size(75, 23)
        Me.btOK.TabIndex = 3
        Me.btOK.Text = "OK"
        Me.btOK.UseVisualStyleBackColor = True
        '
        'chkIncludeExport
        '
        Me.chkIncludeExport.AutoSize = True
        Me.chkIncludeExport.Location = New System.Drawing.Point(160, 54)
        Me.chkIncludeExport.Name = "chkIncludeExport"
        Me.chkIncludeExport.Size = New System.Drawing.Size(187, 17)
        Me.chkIncludeExport.TabIndex = 2
        Me.chkIncludeExport.Text = "Inclure les factures déjà exportées"
        Me.chkIncludeExport.UseVisualStyleBackColor = True
        '
        'DateSel
        '
        Me.DateSel.Location = New System.Drawing.Point(15, 54)
        Me.DateSel.Name = "DateSel"
        Me.DateSel.Size = New System.Drawing.Size(124, 60)
        Me.DateSel.TabIndex = 1
        Me.DateSel.TitleBold = False
        Me.DateSel.TitleText = "&Période:"
        '
        'frmExportOpt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(358, 152)
        Me.Controls.Add(Me.DateSel)
        Me.Controls.Add(Me.chkIncludeExport)
        Me.Controls.Add(Me.btCancel)
        Me.Controls.Add(Me.btOK)
        Me.Controls.Add(Me.elemSel)
        Me.Name = "frmExportOpt"
        Me.Text = "Options d'export"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents elemSel As Syvoza.slCommun.ucBaseElemSel
    Friend WithEvents btCancel As System.Windows.Forms.Button
    Friend WithEvents btOK As System.Windows.Forms.Button
    Friend WithEvents chkIncludeExport As System.Windows.Forms.CheckBox
    Friend WithEvents DateSel As Syvoza.slCommun.ucDateRange
End Class
