<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCateg
    Inherits Syvoza.slTools.frmToolsBase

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
        Me.components = New System.ComponentModel.Container()
        Me.CategBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataGridView = New System.Windows.Forms.DataGridView()
        Me.btOk = New System.Windows.Forms.Button()
        Me.btCancel = New System.Windows.Forms.Button()
        Me.Nom = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CompteNat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CompteExport = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CompteCE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CompteFRExo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.CategBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CategBindingSource
        '
        Me.CategBindingSource.AllowNew = False
        '
        'DataGridView
        '
        Me.DataGridView.AllowUserToAddRows = False
        Me.DataGridView.AllowUserToDeleteRows = False
        Me.DataGridView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView.AutoGenerateColumns = False
        Me.DataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Nom, Me.CompteNat, Me.CompteExport, Me.CompteCE, Me.CompteFRExo})
        Me.DataGridView.DataSource = Me.CategBindingSource
        Me.DataGridView.Location = New System.Drawing.Point(2, 12)
        Me.DataGridView.Name = "DataGridView"
        Me.DataGridView.Size = New System.Drawing.Size(663, 284)
        Me.DataGridView.TabIndex = 0
        '
        'btOk
        '
        Me.btOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btOk.Location = New System.Drawing.Point(591, 302)
        Me.btOk.Name = "btOk"
        Me.btOk.Size = New System.Drawing.Size(74, 22)
        Me.btOk.TabIndex = 2
        Me.btOk.Text = "Valider"
        Me.btOk.UseVisualStyleBackColor = True
        '
        'btCancel
        '
        Me.btCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btCancel.Location = New System.Drawing.Point(511, 302)
        Me.btCancel.Name = "btCancel"
        Me.btCancel.Size = New System.Drawing.Size(74, 22)
        Me.btCancel.TabIndex = 1
        Me.btCancel.Text = "Annuler"
        Me.btCancel.UseVisualStyleBackColor = True
        '
        'Nom
        '
        Me.Nom.DataPropertyName = "Nom"
        Me.Nom.HeaderText = "Catégorie"
        Me.Nom.Name = "Nom"
        Me.Nom.ReadOnly = True
        '
        'CompteNat
        '
        Me.CompteNat.DataPropertyName = "CompteNat"
        Me.CompteNat.HeaderText = "Compte Nat."
        Me.CompteNat.Name = "CompteNat"
        '
        'CompteExport
        '
        Me.CompteExport.DataPropertyName = "CompteExport"
        Me.CompteExport.HeaderText = "Compte Export"
        Me.CompteExport.Name = "CompteExport"
        Me.CompteExport.Width = 120
        '
        'CompteCE
        '
        Me.CompteCE.DataPropertyName = "CompteCE"
        Me.CompteCE.HeaderText = "Compte CE"
        Me.CompteCE.Name = "CompteCE"
        '
        'CompteFRExo
        '
        Me.CompteFRExo.DataPropertyName = "CompteFRExo"
        Me.CompteFRExo.HeaderText = "Compte FR Exo"
        Me.CompteFRExo.Name = "CompteFRExo"
        Me.CompteFRExo.Width = 120
        '
        'frmCateg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(669, 327)
        Me.Controls.Add(Me.btCancel)
        Me.Controls.Add(Me.btOk)
        Me.Controls.Add(Me.DataGridView)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.MaximizeBox = True
        Me.MinimumSize = New System.Drawing.Size(685, 365)
        Me.Name = "frmCateg"
        Me.ShowIcon = False
        Me.Text = "Edition des comptes des catégories"
        CType(Me.CategBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CategBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents btOk As System.Windows.Forms.Button
    Friend WithEvents btCancel As System.Windows.Forms.Button
    Friend WithEvents Nom As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CompteNat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CompteExport As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CompteCE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CompteFRExo As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
