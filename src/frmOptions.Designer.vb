<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
    Inherits Syvoza.slBase.frmBaseDlg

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
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbVenteNat = New System.Windows.Forms.TextBox
        Me.tbVenteInter = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btOK = New System.Windows.Forms.Button
        Me.btCancel = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.tbAchatInter = New System.Windows.Forms.TextBox
        Me.tbAchatNat = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.tbTVAClient = New System.Windows.Forms.TextBox
        Me.gbTransport = New System.Windows.Forms.GroupBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.tbJournalRegl = New System.Windows.Forms.TextBox
        Me.tbJournalFourn = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.tbJournalClient = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.tbBanque = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.tbTVAFourn = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.tbTVAClient2 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.gbTransport.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Vente National"
        '
        'tbVenteNat
        '
        Me.tbVenteNat.Location = New System.Drawing.Point(115, 21)
        Me.tbVenteNat.Name = "tbVenteNat"
        Me.tbVenteNat.Size = New System.Drawing.Size(134, 20)
        Me.tbVenteNat.TabIndex = 2
        '
        'tbVenteInter
        '
        Me.tbVenteInter.Location = New System.Drawing.Point(115, 48)
        Me.tbVenteInter.Name = "tbVenteInter"
        Me.tbVenteInter.Size = New System.Drawing.Size(134, 20)
        Me.tbVenteInter.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Vente International"
        '
        'btOK
        '
        Me.btOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btOK.Location = New System.Drawing.Point(341, 249)
        Me.btOK.Name = "btOK"
        Me.btOK.Size = New System.Drawing.Size(75, 23)
        Me.btOK.TabIndex = 5
        Me.btOK.Text = "OK"
        Me.btOK.UseVisualStyleBackColor = True
        '
        'btCancel
        '
        Me.btCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btCancel.Location = New System.Drawing.Point(441, 249)
        Me.btCancel.Name = "btCancel"
        Me.btCancel.Size = New System.Drawing.Size(75, 23)
        Me.btCancel.TabIndex = 6
        Me.btCancel.Text = "Annuler"
        Me.btCancel.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 107)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Achat International"
        '
        'tbAchatInter
        '
        Me.tbAchatInter.Location = New System.Drawing.Point(115, 104)
        Me.tbAchatInter.Name = "tbAchatInter"
        Me.tbAchatInter.Size = New System.Drawing.Size(134, 20)
        Me.tbAchatInter.TabIndex = 9
        '
        'tbAchatNat
        '
        Me.tbAchatNat.Location = New System.Drawing.Point(115, 77)
        Me.tbAchatNat.Name = "tbAchatNat"
        Me.tbAchatNat.Size = New System.Drawing.Size(134, 20)
        Me.tbAchatNat.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Achat National"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(95, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Compte TVA client"
        '
        'tbTVAClient
        '
        Me.tbTVAClient.Location = New System.Drawing.Point(121, 34)
        Me.tbTVAClient.Name = "tbTVAClient"
        Me.tbTVAClient.Size = New System.Drawing.Size(134, 20)
        Me.tbTVAClient.TabIndex = 11
        '
        'gbTransport
        '
        Me.gbTransport.Controls.Add(Me.Label1)
        Me.gbTransport.Controls.Add(Me.tbVenteNat)
        Me.gbTransport.Controls.Add(Me.tbVenteInter)
        Me.gbTransport.Controls.Add(Me.Label3)
        Me.gbTransport.Controls.Add(Me.Label2)
        Me.gbTransport.Controls.Add(Me.tbAchatInter)
        Me.gbTransport.Controls.Add(Me.Label4)
        Me.gbTransport.Controls.Add(Me.tbAchatNat)
        Me.gbTransport.Location = New System.Drawing.Point(11, 111)
        Me.gbTransport.Name = "gbTransport"
        Me.gbTransport.Size = New System.Drawing.Size(271, 132)
        Me.gbTransport.TabIndex = 13
        Me.gbTransport.TabStop = False
        Me.gbTransport.Text = "Comptes transport"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tbJournalRegl)
        Me.GroupBox1.Controls.Add(Me.tbJournalFourn)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.tbJournalClient)
        Me.GroupBox1.Location = New System.Drawing.Point(305, 111)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(179, 132)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Nom du journal (export csv)"
        '
        'tbJournalRegl
        '
        Me.tbJournalRegl.Location = New System.Drawing.Point(81, 73)
        Me.tbJournalRegl.Name = "tbJournalRegl"
        Me.tbJournalRegl.Size = New System.Drawing.Size(79, 20)
        Me.tbJournalRegl.TabIndex = 8
        '
        'tbJournalFourn
        '
        Me.tbJournalFourn.Location = New System.Drawing.Point(81, 47)
        Me.tbJournalFourn.Name = "tbJournalFourn"
        Me.tbJournalFourn.Size = New System.Drawing.Size(79, 20)
        Me.tbJournalFourn.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(9, 76)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Règlement"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(9, 50)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 13)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Fournisseur"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Client"
        '
        'tbJournalClient
        '
        Me.tbJournalClient.Location = New System.Drawing.Point(81, 21)
        Me.tbJournalClient.Name = "tbJournalClient"
        Me.tbJournalClient.Size = New System.Drawing.Size(79, 20)
        Me.tbJournalClient.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 88)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(83, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Compte Banque"
        '
        'tbBanque
        '
        Me.tbBanque.Location = New System.Drawing.Point(121, 85)
        Me.tbBanque.Name = "tbBanque"
        Me.tbBanque.Size = New System.Drawing.Size(134, 20)
        Me.tbBanque.TabIndex = 15
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 63)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(97, 13)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Compte TVA fourn."
        '
        'tbTVAFourn
        '
        Me.tbTVAFourn.Location = New System.Drawing.Point(121, 60)
        Me.tbTVAFourn.Name = "tbTVAFourn"
        Me.tbTVAFourn.Size = New System.Drawing.Size(134, 20)
        Me.tbTVAFourn.TabIndex = 17
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(277, 37)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(101, 13)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "Compte TVA2 client"
        '
        'tbTVAClient2
        '
        Me.tbTVAClient2.Location = New System.Drawing.Point(386, 34)
        Me.tbTVAClient2.Name = "tbTVAClient2"
        Me.tbTVAClient2.Size = New System.Drawing.Size(134, 20)
        Me.tbTVAClient2.TabIndex = 19
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(12, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(308, 13)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "Attention, ce module ne supporte pas plus de deux taux de TVA"
        '
        'frmOptions
        '
        Me.AcceptButton = Me.btOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btCancel
        Me.ClientSize = New System.Drawing.Size(529, 279)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.tbTVAClient2)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.tbTVAFourn)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.tbBanque)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gbTransport)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tbTVAClient)
        Me.Controls.Add(Me.btCancel)
        Me.Controls.Add(Me.btOK)
        Me.Name = "frmOptions"
        Me.Text = "Options Sage"
        Me.gbTransport.ResumeLayout(False)
        Me.gbTransport.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbVenteNat As System.Windows.Forms.TextBox
    Friend WithEvents tbVenteInter As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btOK As System.Windows.Forms.Button
    Friend WithEvents btCancel As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbAchatInter As System.Windows.Forms.TextBox
    Friend WithEvents tbAchatNat As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbTVAClient As System.Windows.Forms.TextBox
    Friend WithEvents gbTransport As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents tbJournalRegl As System.Windows.Forms.TextBox
    Friend WithEvents tbJournalFourn As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbJournalClient As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbBanque As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tbTVAFourn As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tbTVAClient2 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
End Class
