<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmModel
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ModelBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ModelDataGridView = New System.Windows.Forms.DataGridView()
        Me.cbCateg = New System.Windows.Forms.ComboBox()
        Me.CategBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.btFilterModel = New System.Windows.Forms.Button()
        Me.chkCateg = New System.Windows.Forms.CheckBox()
        Me.cbFourn = New System.Windows.Forms.ComboBox()
        Me.FournBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.chkFourn = New System.Windows.Forms.CheckBox()
        Me.btCancel = New System.Windows.Forms.Button()
        Me.btOk = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.gbTypeTVA = New System.Windows.Forms.GroupBox()
        Me.rbFrExo = New System.Windows.Forms.RadioButton()
        Me.rbCE = New System.Windows.Forms.RadioButton()
        Me.rbInternational = New System.Windows.Forms.RadioButton()
        Me.rbNational = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.idMod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fourn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Catégorie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SCat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Model = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmptCategNat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmptCategExport = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmptCategCE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmptCategFRExo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CmptModelNat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CmptModelExport = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CmptModelCE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CmptModelFRExo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.ModelBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ModelDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FournBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbTypeTVA.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ModelBindingSource
        '
        Me.ModelBindingSource.AllowNew = False
        '
        'ModelDataGridView
        '
        Me.ModelDataGridView.AllowUserToAddRows = False
        Me.ModelDataGridView.AllowUserToDeleteRows = False
        Me.ModelDataGridView.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ModelDataGridView.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.ModelDataGridView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ModelDataGridView.AutoGenerateColumns = False
        Me.ModelDataGridView.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.ModelDataGridView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ModelDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.ModelDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idMod, Me.Fourn, Me.Catégorie, Me.SCat, Me.Model, Me.cmptCategNat, Me.cmptCategExport, Me.cmptCategCE, Me.cmptCategFRExo, Me.CmptModelNat, Me.CmptModelExport, Me.CmptModelCE, Me.CmptModelFRExo})
        Me.ModelDataGridView.DataSource = Me.ModelBindingSource
        Me.ModelDataGridView.Location = New System.Drawing.Point(1, 109)
        Me.ModelDataGridView.Name = "ModelDataGridView"
        Me.ModelDataGridView.Size = New System.Drawing.Size(772, 286)
        Me.ModelDataGridView.TabIndex = 6
        '
        'cbCateg
        '
        Me.cbCateg.DataSource = Me.CategBindingSource
        Me.cbCateg.DisplayMember = "Id"
        Me.cbCateg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCateg.FormattingEnabled = True
        Me.cbCateg.Location = New System.Drawing.Point(88, 19)
        Me.cbCateg.Name = "cbCateg"
        Me.cbCateg.Size = New System.Drawing.Size(116, 21)
        Me.cbCateg.TabIndex = 1
        '
        'CategBindingSource
        '
        Me.CategBindingSource.AllowNew = False
        '
        'btFilterModel
        '
        Me.btFilterModel.Location = New System.Drawing.Point(524, 19)
        Me.btFilterModel.Name = "btFilterModel"
        Me.btFilterModel.Size = New System.Drawing.Size(158, 34)
        Me.btFilterModel.TabIndex = 4
        Me.btFilterModel.Text = "Afficher les modèles"
        Me.btFilterModel.UseVisualStyleBackColor = True
        '
        'chkCateg
        '
        Me.chkCateg.AutoSize = True
        Me.chkCateg.Location = New System.Drawing.Point(11, 21)
        Me.chkCateg.Name = "chkCateg"
        Me.chkCateg.Size = New System.Drawing.Size(71, 17)
        Me.chkCateg.TabIndex = 0
        Me.chkCateg.Text = "Catégorie"
        Me.chkCateg.UseVisualStyleBackColor = True
        '
        'cbFourn
        '
        Me.cbFourn.DataSource = Me.FournBindingSource
        Me.cbFourn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFourn.FormattingEnabled = True
        Me.cbFourn.Location = New System.Drawing.Point(363, 19)
        Me.cbFourn.Name = "cbFourn"
        Me.cbFourn.Size = New System.Drawing.Size(116, 21)
        Me.cbFourn.TabIndex = 3
        '
        'FournBindingSource
        '
        Me.FournBindingSource.AllowNew = False
        '
        'chkFourn
        '
        Me.chkFourn.AutoSize = True
        Me.chkFourn.Location = New System.Drawing.Point(277, 21)
        Me.chkFourn.Name = "chkFourn"
        Me.chkFourn.Size = New System.Drawing.Size(80, 17)
        Me.chkFourn.TabIndex = 2
        Me.chkFourn.Text = "Fournisseur"
        Me.chkFourn.UseVisualStyleBackColor = True
        '
        'btCancel
        '
        Me.btCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btCancel.Location = New System.Drawing.Point(608, 401)
        Me.btCancel.Name = "btCancel"
        Me.btCancel.Size = New System.Drawing.Size(74, 22)
        Me.btCancel.TabIndex = 7
        Me.btCancel.Text = "Annuler"
        Me.btCancel.UseVisualStyleBackColor = True
        '
        'btOk
        '
        Me.btOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btOk.Location = New System.Drawing.Point(688, 401)
        Me.btOk.Name = "btOk"
        Me.btOk.Size = New System.Drawing.Size(74, 22)
        Me.btOk.TabIndex = 8
        Me.btOk.Text = "Valider"
        Me.btOk.UseVisualStyleBackColor = True
        '
        'gbTypeTVA
        '
        Me.gbTypeTVA.Controls.Add(Me.rbFrExo)
        Me.gbTypeTVA.Controls.Add(Me.rbCE)
        Me.gbTypeTVA.Controls.Add(Me.rbInternational)
        Me.gbTypeTVA.Controls.Add(Me.rbNational)
        Me.gbTypeTVA.Location = New System.Drawing.Point(12, 63)
        Me.gbTypeTVA.Name = "gbTypeTVA"
        Me.gbTypeTVA.Size = New System.Drawing.Size(306, 42)
        Me.gbTypeTVA.TabIndex = 9
        Me.gbTypeTVA.TabStop = False
        Me.gbTypeTVA.Text = "Compte à afficher"
        '
        'rbFrExo
        '
        Me.rbFrExo.AutoSize = True
        Me.rbFrExo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbFrExo.Location = New System.Drawing.Point(216, 19)
        Me.rbFrExo.Name = "rbFrExo"
        Me.rbFrExo.Size = New System.Drawing.Size(78, 17)
        Me.rbFrExo.TabIndex = 3
        Me.rbFrExo.Text = "France exo"
        Me.rbFrExo.UseVisualStyleBackColor = True
        '
        'rbCE
        '
        Me.rbCE.AutoSize = True
        Me.rbCE.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbCE.Location = New System.Drawing.Point(165, 19)
        Me.rbCE.Name = "rbCE"
        Me.rbCE.Size = New System.Drawing.Size(45, 17)
        Me.rbCE.TabIndex = 2
        Me.rbCE.Text = "C.E."
        Me.rbCE.UseVisualStyleBackColor = True
        '
        'rbInternational
        '
        Me.rbInternational.AutoSize = True
        Me.rbInternational.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbInternational.Location = New System.Drawing.Point(76, 19)
        Me.rbInternational.Name = "rbInternational"
        Me.rbInternational.Size = New System.Drawing.Size(83, 17)
        Me.rbInternational.TabIndex = 1
        Me.rbInternational.Text = "International"
        Me.rbInternational.UseVisualStyleBackColor = True
        '
        'rbNational
        '
        Me.rbNational.AutoSize = True
        Me.rbNational.Checked = True
        Me.rbNational.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbNational.Location = New System.Drawing.Point(6, 19)
        Me.rbNational.Name = "rbNational"
        Me.rbNational.Size = New System.Drawing.Size(64, 17)
        Me.rbNational.TabIndex = 0
        Me.rbNational.TabStop = True
        Me.rbNational.Text = "National"
        Me.rbNational.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbFourn)
        Me.GroupBox1.Controls.Add(Me.cbCateg)
        Me.GroupBox1.Controls.Add(Me.chkCateg)
        Me.GroupBox1.Controls.Add(Me.chkFourn)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(497, 49)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Filtrage"
        '
        'idMod
        '
        Me.idMod.DataPropertyName = "idMod"
        Me.idMod.HeaderText = "idMod"
        Me.idMod.Name = "idMod"
        Me.idMod.ReadOnly = True
        Me.idMod.Visible = False
        Me.idMod.Width = 61
        '
        'Fourn
        '
        Me.Fourn.DataPropertyName = "fourn"
        Me.Fourn.HeaderText = "Fournisseur"
        Me.Fourn.Name = "Fourn"
        Me.Fourn.ReadOnly = True
        Me.Fourn.Width = 86
        '
        'Catégorie
        '
        Me.Catégorie.DataPropertyName = "cat"
        Me.Catégorie.HeaderText = "Catégorie"
        Me.Catégorie.Name = "Catégorie"
        Me.Catégorie.ReadOnly = True
        Me.Catégorie.Width = 77
        '
        'SCat
        '
        Me.SCat.DataPropertyName = "scat"
        Me.SCat.HeaderText = "Sous Catég."
        Me.SCat.Name = "SCat"
        Me.SCat.ReadOnly = True
        Me.SCat.Width = 90
        '
        'Model
        '
        Me.Model.DataPropertyName = "model"
        Me.Model.HeaderText = "Modèle"
        Me.Model.Name = "Model"
        Me.Model.ReadOnly = True
        Me.Model.Width = 67
        '
        'cmptCategNat
        '
        Me.cmptCategNat.DataPropertyName = "catAccountNat"
        Me.cmptCategNat.HeaderText = "Compte Categ."
        Me.cmptCategNat.Name = "cmptCategNat"
        Me.cmptCategNat.ReadOnly = True
        Me.cmptCategNat.ToolTipText = "Compte de la catégorie"
        Me.cmptCategNat.Width = 102
        '
        'cmptCategExport
        '
        Me.cmptCategExport.DataPropertyName = "catAccountExport"
        Me.cmptCategExport.HeaderText = "Compte Categ."
        Me.cmptCategExport.Name = "cmptCategExport"
        Me.cmptCategExport.ReadOnly = True
        Me.cmptCategExport.ToolTipText = "Compte de la catégorie"
        Me.cmptCategExport.Width = 102
        '
        'cmptCategCE
        '
        Me.cmptCategCE.DataPropertyName = "catAccountCE"
        Me.cmptCategCE.HeaderText = "Compte Categ."
        Me.cmptCategCE.Name = "cmptCategCE"
        Me.cmptCategCE.ReadOnly = True
        Me.cmptCategCE.ToolTipText = "Compte de la catégorie"
        Me.cmptCategCE.Width = 102
        '
        'cmptCategFRExo
        '
        Me.cmptCategFRExo.DataPropertyName = "catAccountFRExo"
        Me.cmptCategFRExo.HeaderText = "Compte Categ."
        Me.cmptCategFRExo.Name = "cmptCategFRExo"
        Me.cmptCategFRExo.ReadOnly = True
        Me.cmptCategFRExo.ToolTipText = "Compte de la catégorie"
        Me.cmptCategFRExo.Width = 102
        '
        'CmptModelNat
        '
        Me.CmptModelNat.DataPropertyName = "modelAccountNat"
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmptModelNat.DefaultCellStyle = DataGridViewCellStyle4
        Me.CmptModelNat.HeaderText = "Compte Modèle"
        Me.CmptModelNat.Name = "CmptModelNat"
        Me.CmptModelNat.ToolTipText = "Compte actuel du modèle"
        Me.CmptModelNat.Width = 106
        '
        'CmptModelExport
        '
        Me.CmptModelExport.DataPropertyName = "modelAccountExport"
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmptModelExport.DefaultCellStyle = DataGridViewCellStyle2
        Me.CmptModelExport.HeaderText = "Compte Modèle"
        Me.CmptModelExport.Name = "CmptModelExport"
        Me.CmptModelExport.ToolTipText = "Compte actuel du modèle"
        Me.CmptModelExport.Width = 106
        '
        'CmptModelCE
        '
        Me.CmptModelCE.DataPropertyName = "modelAccountCE"
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmptModelCE.DefaultCellStyle = DataGridViewCellStyle3
        Me.CmptModelCE.HeaderText = "Compte Modèle"
        Me.CmptModelCE.Name = "CmptModelCE"
        Me.CmptModelCE.ToolTipText = "Compte actuel du modèle"
        Me.CmptModelCE.Width = 106
        '
        'CmptModelFRExo
        '
        Me.CmptModelFRExo.DataPropertyName = "modelAccountFRExo"
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmptModelFRExo.DefaultCellStyle = DataGridViewCellStyle5
        Me.CmptModelFRExo.HeaderText = "Compte Modèle"
        Me.CmptModelFRExo.Name = "CmptModelFRExo"
        Me.CmptModelFRExo.ToolTipText = "Compte actuel du modèle"
        Me.CmptModelFRExo.Width = 106
        '
        'frmModel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(774, 428)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gbTypeTVA)
        Me.Controls.Add(Me.btCancel)
        Me.Controls.Add(Me.btOk)
        Me.Controls.Add(Me.btFilterModel)
        Me.Controls.Add(Me.ModelDataGridView)
		Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(790, 466)
        Me.Name = "frmModel"
        Me.ShowIcon = False
        Me.Text = "Edition des comptes des modèles"
        CType(Me.ModelBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ModelDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FournBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbTypeTVA.ResumeLayout(False)
        Me.gbTypeTVA.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
	Friend WithEvents ModelBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ModelDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents cbCateg As System.Windows.Forms.ComboBox
    Friend WithEvents CategBindingSource As System.Windows.Forms.BindingSource
	Friend WithEvents btFilterModel As System.Windows.Forms.Button
	Friend WithEvents chkCateg As System.Windows.Forms.CheckBox
	Friend WithEvents cbFourn As System.Windows.Forms.ComboBox
	Friend WithEvents FournBindingSource As System.Windows.Forms.BindingSource
	Friend WithEvents chkFourn As System.Windows.Forms.CheckBox
	Friend WithEvents btCancel As System.Windows.Forms.Button
	Friend WithEvents btOk As System.Windows.Forms.Button
	Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
	Friend WithEvents gbTypeTVA As System.Windows.Forms.GroupBox
	Friend WithEvents rbFrExo As System.Windows.Forms.RadioButton
	Friend WithEvents rbCE As System.Windows.Forms.RadioButton
	Friend WithEvents rbInternational As System.Windows.Forms.RadioButton
	Friend WithEvents rbNational As System.Windows.Forms.RadioButton
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents idMod As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents Fourn As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents Catégorie As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents SCat As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents Model As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents cmptCategNat As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents cmptCategExport As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents cmptCategCE As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents cmptCategFRExo As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents CmptModelNat As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents CmptModelExport As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents CmptModelCE As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents CmptModelFRExo As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
