Imports Syvoza.slConnect
Imports extSage

Public Class ExportTests

    Private ReadOnly db As dcSageDataContext
    ''' <summary>
    ''' Every export in this class writes to this one temporary file, which Lines reads back after
    ''' each call.
    ''' </summary>
    Private ReadOnly file As String = Path.GetTempFileName()
    ''' <summary>
    ''' F102 is dated on the 31st and is expected in the export, so the end of the period is
    ''' inclusive.
    ''' </summary>
    Private ReadOnly march1 As New Date(2025, 3, 1), march31 As New Date(2025, 3, 31)
    ''' <summary>
    ''' store3 selects shop 3 only, which leaves out F105 of shop 4.
    ''' </summary>
    Private ReadOnly store3 As New List(Of Integer) From {3}

    ''' <summary>
    ''' Store 3's invoices of March 2025 (with a credit note, an invoice without VAT on the last day,
    ''' one already exported, one of April and one of store 4), a supplier invoice and payments.
    ''' </summary>
    Public Sub New()
        db = FreshDb()
        ' These settings supply the journal codes and accounts seen in the expected lines: VE, AC
        ' and RG; bank 512000; 708500 and 708600 for sales transport; 445710 and 445660 for VAT.
        cfgSage = New cSageConfig With {.NomJournalCli = "VE", .NomJournalFourn = "AC", .NomJournalRegl = "RG", .CompteBanque = "512000",
            .CompteTransportVenteNational = "708500", .CompteTransportVenteInternational = "708600", .CompteTransportAchatNational = "624100",
            .CompteTransportAchatInternational = "624200", .CompteTVAClient = "445710", .CompteTVAFournisseur = "445660"}
        ' The five F100 rows are lines of one invoice: two on model account 707101, one with only
        ' a category account, one with neither, and one with no line amount. Each Regl_Fact row
        ' ties a payment to an invoice and the amount it settles.
        db.ExecuteCommand("INSERT INTO dbo.FournMag VALUES (30, 0, 'Client A');
INSERT INTO dbo.SAGE_Facture (type, numero, dateFact, nomDest, totalTTC, totalHT, ligneHT, modeRegl, dateEch, cmptCateg, cmptModel, nomCat, nomMod, compteAuxiliaire, libelleCompta, compteVente, remise, exported, idMag, id, escompte) VALUES
 (0, 'F100', '2025-03-10 00:00:00', 'Client A', 223.68, 186.40, 100, 'Chèque', '2025-04-10 00:00:00', '707100', '707101', 'c', 'm', '411A', NULL, '707000', 10, 0, 3, 100, 2),
 (0, 'F100', '2025-03-10 00:00:00', 'Client A', 223.68, 186.40, 50, 'Chèque', '2025-04-10 00:00:00', '707100', NULL, 'c', 'm', '411A', NULL, '707000', 10, 0, 3, 100, 2),
 (0, 'F100', '2025-03-10 00:00:00', 'Client A', 223.68, 186.40, 30, 'Chèque', '2025-04-10 00:00:00', NULL, NULL, 'c', 'm', '411A', NULL, '707000', 10, 0, 3, 100, 2),
 (0, 'F100', '2025-03-10 00:00:00', 'Client A', 223.68, 186.40, 20, 'Chèque', '2025-04-10 00:00:00', '707100', '707101', 'c', 'm', '411A', NULL, '707000', 10, 0, 3, 100, 2),
 (0, 'F100', '2025-03-10 00:00:00', 'Client A', 223.68, 186.40, NULL, 'Chèque', '2025-04-10 00:00:00', NULL, NULL, 'c', 'm', '411A', NULL, '707000', 10, 0, 3, 100, 2),
 (0, 'A101', '2025-03-12 00:00:00', 'Client A', -48, -40, -40, 'Chèque', NULL, NULL, NULL, 'c', 'm', '411A', 'Avoir été', '707000', NULL, 0, 3, 101, NULL),
 (0, 'F102', '2025-03-31 00:00:00', 'Client A', 60, 60, 50, 'Virement', '2025-04-30 00:00:00', '707200', NULL, 'c', 'm', '411A', NULL, '707000', NULL, 0, 3, 102, NULL),
 (0, 'F103', '2025-03-15 00:00:00', 'Client A', 10, 10, 10, 'Chèque', NULL, NULL, NULL, 'c', 'm', '411A', NULL, '707000', NULL, 1, 3, 103, NULL),
 (0, 'F104', '2025-04-01 00:00:00', 'Client A', 10, 10, 10, 'Chèque', NULL, NULL, NULL, 'c', 'm', '411A', NULL, '707000', NULL, 0, 3, 104, NULL),
 (0, 'F105', '2025-03-20 00:00:00', 'Client B', 10, 10, 10, 'Chèque', NULL, NULL, NULL, 'c', 'm', '411B', NULL, '707000', NULL, 0, 4, 105, NULL),
 (1, 'FF200', '2025-03-05 00:00:00', 'Fourn S', 120, 100, 100, 'Traite', '2025-05-05 00:00:00', '607000', '607100', 'c', 'm', '401S', NULL, '607000', NULL, 0, 3, 200, NULL);
INSERT INTO dbo.Reglement VALUES (300, 30, 220, 1, '2025-03-20 00:00:00', '2025-03-20 00:00:00', 77), (301, 30, 10, 1, '2025-04-02 00:00:00', '2025-04-02 00:00:00', 78), (302, 30, 10, 1, '2025-03-21 00:00:00', '2025-03-21 00:00:00', 79);
INSERT INTO dbo.Regl_Fact VALUES (300, 300, 100, 150), (301, 300, 102, 60), (302, 300, 105, 10), (303, 301, 104, 10), (304, 302, 105, 10);")
    End Sub

    Private Function Lines() As String()
        ' Code page 1252 reads "Avoir été" back with its accent.
        Return IO.File.ReadAllLines(file, Text.Encoding.GetEncoding(1252))
    End Function

    <Fact>
    Public Sub CustomerInvoicesCsvBalanceModelCategoryFallbackTransportVatAndCreditNote()
        ' Three invoices are expected: F100, A101 and F102. F103 is already exported, F104 falls
        ' in April, F105 belongs to shop 4, and FF200 is a supplier invoice.
        Assert.Equal(3, Export.WriteFact(db, False, True, store3, march1, march31, False, Function() file))
        Assert.Equal({"Journal;Date;Compte;Tiers;Piece;Libelle;Debit;Credit;Echeance",
                      "VE;10/03/2025;;411A;F100;Client A;223,68;;10/04/2025",
                      "VE;10/03/2025;707101;;F100;Client A;;105,84;",
                      "VE;10/03/2025;707100;;F100;Client A;;44,10;",
                      "VE;10/03/2025;707000;;F100;Client A;;26,46;",
                      "VE;10/03/2025;708500;;F100;Client A;;10,00;",
                      "VE;10/03/2025;445710;;F100;Client A;;37,28;",
                      "VE;12/03/2025;;411A;A101;Avoir été;;48,00;",
                      "VE;12/03/2025;707000;;A101;Avoir été;40,00;;",
                      "VE;12/03/2025;445710;;A101;Avoir été;8,00;;",
                      "VE;31/03/2025;;411A;F102;Client A;60,00;;30/04/2025",
                      "VE;31/03/2025;707200;;F102;Client A;;50,00;",
                      "VE;31/03/2025;708600;;F102;Client A;;10,00;"}, Lines())
    End Sub

    <Fact>
    Public Sub CustomerInvoicesPnmPutEachFieldInItsColumns()
        ' False as the second flag asks for the fixed-width format instead of CSV: the same twelve
        ' entries without a header.
        Assert.Equal(3, Export.WriteFact(db, False, False, store3, march1, march31, False, Function() file))
        Dim pnm = Lines()
        Assert.Equal(12, pnm.Length)
        ' Each record is 105 characters long. The fields are journal, date as DDMMYY, account, X
        ' with the third-party account, piece, label, the mode letter with the due date (C for
        ' Chèque, T for Traite), D or C for the side, the amount with a dot, and a closing N.
        Assert.All(pnm, Sub(l) Assert.Equal(105, l.Length))
        Assert.Equal("VE 100325               X411A         F100         Client A                 C100425D              223.68N", pnm(0))
        Assert.Equal("VE 100325  707101                     F100         Client A                        C              105.84N", pnm(1))
    End Sub

    <Fact>
    Public Sub SupplierInvoicesTakeTheOtherSideAndTheSupplierAccounts()
        ' For a supplier invoice the third-party account 401S is credited, and the model account
        ' and VAT account 445660 are debited, the reverse of a customer invoice.
        Assert.Equal(1, Export.WriteFact(db, True, False, store3, march1, march31, False, Function() file))
        Assert.Equal({"AC 050325               X401S         FF200        Fourn S                  T050525C              120.00N",
                      "AC 050325  607100                     FF200        Fourn S                         D              100.00N",
                      "AC 050325  445660                     FF200        Fourn S                         D               20.00N"}, Lines())
        ' True as the last argument includes already exported invoices. It is needed here because
        ' the first call is expected to have flagged FF200 as exported.
        Assert.Equal(1, Export.WriteFact(db, True, True, store3, march1, march31, True, Function() file))
        Assert.Equal({"Journal;Date;Compte;Tiers;Piece;Libelle;Debit;Credit;Echeance",
                      "AC;05/03/2025;;401S;FF200;Fourn S;;120,00;05/05/2025",
                      "AC;05/03/2025;607100;;FF200;Fourn S;100,00;;",
                      "AC;05/03/2025;445660;;FF200;Fourn S;20,00;;"}, Lines())
    End Sub

    <Fact>
    Public Sub ExportedInvoicesAreFoundAgainOnlyWhenIncluded()
        ' The first export flags the three invoices, so running again with the same filter finds
        ' none and must not even ask for a file name.
        Assert.Equal(3, Export.WriteFact(db, False, True, store3, march1, march31, False, Function() file))
        Dim asked = False
        Assert.Equal(0, Export.WriteFact(db, False, True, store3, march1, march31, False, Function()
                                                                                            asked = True
                                                                                            Return file
                                                                                        End Function))
        Assert.False(asked)
        ' Including exported invoices returns 4: the three just flagged plus F103, which is
        ' exported in the sample rows.
        Assert.Equal(4, Export.WriteFact(db, False, True, store3, march1, march31, True, Function() file))
        ' The supplier invoice stays unexported, since only customer invoices were written.
        Assert.Equal(1, Export.WriteFact(db, True, True, store3, march1, march31, False, Function() file))
    End Sub

    <Fact>
    Public Sub PaymentsCreditEachSettledInvoiceAndDebitTheBank()
        ' Only payment 300 counts: 301 is dated in April, and 302 settles only F105 of shop 4.
        Assert.Equal(1, Export.WriteRegl(db, store3, march1, march31, Function() file))
        ' Payment 300 also settles F105 for 10, but that invoice belongs to shop 4 and is dropped.
        ' The bank debit is therefore 150 + 60 = 210 and not the 220 paid, and the bank line
        ' carries piece 77.
        Assert.Equal({"Journal;Date;Compte;Tiers;Piece;Libelle;Debit;Credit;Echeance",
                      "RG;20/03/2025;;411A;F100;Client A;;150,00;",
                      "RG;20/03/2025;;411A;F102;Client A;;60,00;",
                      "RG;20/03/2025;512000;;77;Client A;210,00;;"}, Lines())
    End Sub
End Class
