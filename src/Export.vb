Imports System.Globalization
Imports System.IO
Imports Syvoza.slConnect

''' <summary>
''' Exports the invoices (customers or suppliers) and the customer payments to Sage: a PNM file of
''' fixed-width lines or a CSV file, in Windows-1252, one accounting entry a line.
''' </summary>
Public Class Export

    Public Shared Sub ExportFact(ByVal isFourn As Boolean)
        ExportFact(isFourn, False)
    End Sub

    Public Shared Sub ExportFactCSV(ByVal isFourn As Boolean)
        ExportFact(isFourn, True)
    End Sub

    Private Shared Sub ExportFact(ByVal isFourn As Boolean, ByVal csv As Boolean)
        Run(Function(db, f, askFile) WriteFact(db, isFourn, csv, f.elemSel.SelectedIds, f.StartDate, f.EndDate, f.IncludeExported, askFile), csv, "facture")
    End Sub

    Public Shared Sub ExportReglCSV()
        Run(Function(db, f, askFile) WriteRegl(db, f.elemSel.SelectedIds, f.StartDate, f.EndDate, askFile), True, "règlement")
    End Sub

    ''' <summary>
    ''' Asks for the options, then runs the export, which asks for the file only when it found
    ''' something, and tells how many invoices or payments it wrote.
    ''' </summary>
    Private Shared Sub Run(ByVal export As Func(Of dcSageDataContext, frmExportOpt, Func(Of String), Integer), ByVal csv As Boolean, ByVal what As String)
        Using f As New frmExportOpt
            If f.ShowDialog() <> DialogResult.OK Then Return
            Dim n = export(New dcSageDataContext(gTxMgr.cx), f, Function() AskFile(csv))
            If n = 0 Then
                MessageBox.Show("Aucun(e) " & what & " à exporter pour cette sélection.", "Export Sage")
            ElseIf n > 0 Then
                MessageBox.Show(n & " " & what & "(s) exporté(e)s.", "Export Sage")
            End If
        End Using
    End Sub

    Private Shared Function AskFile(ByVal csv As Boolean) As String
        Using d As New SaveFileDialog With {.Filter = If(csv, "Fichier CSV (*.csv)|*.csv", "Fichier Sage (*.pnm)|*.pnm")}
            Return If(d.ShowDialog() = DialogResult.OK, d.FileName, Nothing)
        End Using
    End Function

    ''' <summary>
    ''' Writes the invoices of the stores and period (both days included), customers' (type 0) or
    ''' suppliers' (type 1), not yet exported unless includeExported, to the file askFile gives, then
    ''' marks them exported. Returns how many were written: 0 when none was found, -1 when no file
    ''' was given.
    ''' </summary>
    Friend Shared Function WriteFact(ByVal db As dcSageDataContext, ByVal isFourn As Boolean, ByVal csv As Boolean, ByVal stores As List(Of Integer), ByVal startDate As Date, ByVal endDate As Date, ByVal includeExported As Boolean, ByVal askFile As Func(Of String)) As Integer
        Dim type As Byte = If(isFourn, CByte(1), CByte(0))
        Dim dayAfter = endDate.Date.AddDays(1)
        ' A row is an invoice line: the rows with one id are one invoice.
        Dim invoices = (From r In db.SAGE_Factures
                        Where stores.Contains(r.idMag) AndAlso r.type = type AndAlso r.dateFact >= startDate.Date AndAlso r.dateFact < dayAfter AndAlso (includeExported OrElse Not r.exported)
                        Order By r.dateFact, r.numero).ToList().GroupBy(Function(r) r.id).ToList()
        If invoices.Count = 0 Then Return 0
        If Not Save(invoices.SelectMany(Function(i) FactEntries(i.ToList(), isFourn)), csv, askFile) Then Return -1
        ' The mapping cannot write SAGE_Facture back: the flag is set by a command.
        Dim ids = invoices.Select(Function(i) CObj(i.Key)).ToList()
        db.ExecuteCommand("UPDATE dbo.SAGE_Facture SET exported = 1 WHERE type = {0} AND id IN (" & String.Join(", ", ids.Select(Function(id, n) "{" & (n + 1) & "}")) & ")", {CObj(type)}.Concat(ids).ToArray())
        Return invoices.Count
    End Function

    ''' <summary>
    ''' The entries of one invoice: the third party on totalTTC (a debit for a customer, a credit for
    ''' a supplier), on the other side the products by account, the transport and the VAT.
    ''' </summary>
    Private Shared Function FactEntries(ByVal lines As List(Of SAGE_Facture), ByVal isFourn As Boolean) As List(Of Entry)
        Dim h = lines(0)
        Dim piece As New Entry With {.Journal = If(isFourn, cfgSage.NomJournalFourn, cfgSage.NomJournalCli), .DateE = h.dateFact, .Piece = h.numero,
                                     .Libelle = If(String.IsNullOrEmpty(h.libelleCompta), h.nomDest, h.libelleCompta), .ModeRegl = h.modeRegl, .Echeance = h.dateEch}
        Dim entries As New List(Of Entry)
        piece.Add(entries, Nothing, h.compteAuxiliaire, h.totalTTC, Not isFourn)
        Dim rate = (1 - If(h.remise, 0D) / 100) * (1 - If(h.escompte, 0D) / 100)
        Dim products As Decimal = 0
        For Each p In From l In lines Where l.ligneHT.HasValue
                      Group l By compte = If(l.cmptModel, If(l.cmptCateg, l.compteVente)) Into Sum(l.ligneHT.Value)
            products += piece.Add(entries, p.compte, Nothing, p.Sum * rate, isFourn)
        Next
        Dim hasVAT = h.totalTTC <> h.totalHT
        Dim transport = If(isFourn, If(hasVAT, cfgSage.CompteTransportAchatNational, cfgSage.CompteTransportAchatInternational),
                                    If(hasVAT, cfgSage.CompteTransportVenteNational, cfgSage.CompteTransportVenteInternational))
        piece.Add(entries, transport, Nothing, h.totalHT - products, isFourn)
        piece.Add(entries, If(isFourn, cfgSage.CompteTVAFournisseur, cfgSage.CompteTVAClient), Nothing, h.totalTTC - h.totalHT, isFourn)
        Return entries
    End Function

    ''' <summary>
    ''' Writes the payments cashed in the period that settle invoices of the stores to the CSV file
    ''' askFile gives: a credit per settled invoice on its third party, a debit of their sum on the
    ''' bank. Returns how many payments were written: 0 when none was found, -1 when no file was given.
    ''' </summary>
    Friend Shared Function WriteRegl(ByVal db As dcSageDataContext, ByVal stores As List(Of Integer), ByVal startDate As Date, ByVal endDate As Date, ByVal askFile As Func(Of String)) As Integer
        Dim dayAfter = endDate.Date.AddDays(1)
        Dim payments = (From r In db.Reglements Where r.dateEncaissement >= startDate.Date AndAlso r.dateEncaissement < dayAfter
                        Order By r.dateEncaissement, r.id).ToList()
        Dim ids = payments.SelectMany(Function(r) r.Regl_Fact).Select(Function(l) l.idFact).Distinct().ToList()
        Dim invoices = (From f In db.SAGE_Factures Where ids.Contains(f.id) AndAlso stores.Contains(f.idMag)).ToList().GroupBy(Function(f) f.id).ToDictionary(Function(g) g.Key, Function(g) g.First())
        Dim entries As New List(Of Entry)
        Dim count = 0
        For Each r In payments
            Dim links = r.Regl_Fact.Where(Function(l) invoices.ContainsKey(l.idFact)).ToList()
            If links.Count = 0 Then Continue For
            Dim piece As New Entry With {.Journal = cfgSage.NomJournalRegl, .DateE = r.dateEncaissement, .Libelle = r.FournMag.raison_sociale}
            For Each l In links
                piece.Piece = invoices(l.idFact).numero
                piece.Add(entries, Nothing, invoices(l.idFact).compteAuxiliaire, l.montant, False)
            Next
            piece.Piece = r.numRemise.ToString()
            piece.Add(entries, cfgSage.CompteBanque, Nothing, links.Sum(Function(l) l.montant), True)
            count += 1
        Next
        If count = 0 Then Return 0
        Return If(Save(entries, True, askFile), count, -1)
    End Function

    ''' <summary>Writes the entries to the file askFile gives; False when it gives none.</summary>
    Private Shared Function Save(ByVal entries As IEnumerable(Of Entry), ByVal csv As Boolean, ByVal askFile As Func(Of String)) As Boolean
        Dim file = askFile()
        If file Is Nothing Then Return False
        Dim lines = If(csv, {"Journal;Date;Compte;Tiers;Piece;Libelle;Debit;Credit;Echeance"}.Concat(entries.Select(AddressOf CsvLine)), entries.Select(AddressOf PnmLine))
        IO.File.WriteAllText(file, String.Join(vbCrLf, lines) & vbCrLf, Text.Encoding.GetEncoding(1252))
        Return True
    End Function

    ''' <summary>
    ''' Columns: 1-3 journal, 4-9 date, 10-11 piece type, 12-24 general account, 25 X on the third
    ''' party, 26-38 third-party account, 39-51 reference, 52-76 label, 77 payment mode, 78-83 due
    ''' date, 84 D or C, 85-104 amount, 105 N.
    ''' </summary>
    Private Shared Function PnmLine(ByVal e As Entry) As String
        Dim isTiers = e.Tiers IsNot Nothing
        Return Fit(e.Journal, 3) & e.DateE.ToString("ddMMyy", CultureInfo.InvariantCulture) & "  " & Fit(e.Compte, 13) & If(isTiers, "X", " ") &
            Fit(e.Tiers, 13) & Fit(e.Piece, 13) & Fit(e.Libelle, 25) & Fit(If(isTiers, e.ModeRegl, Nothing), 1) &
            Fit(If(isTiers AndAlso e.Echeance.HasValue, e.Echeance.Value.ToString("ddMMyy", CultureInfo.InvariantCulture), Nothing), 6) &
            If(e.IsDebit, "D", "C") & e.Montant.ToString("0.00", CultureInfo.InvariantCulture).PadLeft(20) & "N"
    End Function

    Private Shared Function CsvLine(ByVal e As Entry) As String
        Dim amount = e.Montant.ToString("0.00", CultureInfo.InvariantCulture).Replace(".", ",")
        Return String.Join(";", e.Journal, e.DateE.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture), e.Compte, e.Tiers, e.Piece, e.Libelle,
            If(e.IsDebit, amount, ""), If(e.IsDebit, "", amount),
            If(e.Tiers IsNot Nothing AndAlso e.Echeance.HasValue, e.Echeance.Value.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture), ""))
    End Function

    ''' <summary>Text cut or padded with spaces to its width.</summary>
    Private Shared Function Fit(ByVal s As String, ByVal width As Integer) As String
        Return If(s, "").PadRight(width).Substring(0, width)
    End Function

    ''' <summary>
    ''' One line of a piece: the piece's journal, date, reference, label, payment mode and due date,
    ''' with an account and an amount on one side.
    ''' </summary>
    Private Class Entry
        Public Journal, Compte, Tiers, Piece, Libelle, ModeRegl As String
        Public DateE As Date
        Public Echeance As Date?
        Public IsDebit As Boolean
        Public Montant As Decimal

        ''' <summary>
        ''' Adds a line of this piece for the amount rounded to cents: below zero (a credit note) on
        ''' the other side as a positive amount, none for zero. Returns the rounded amount.
        ''' </summary>
        Public Function Add(ByVal entries As List(Of Entry), ByVal compte As String, ByVal tiers As String, ByVal amount As Decimal, ByVal isDebit As Boolean) As Decimal
            amount = Math.Round(amount, 2, MidpointRounding.AwayFromZero)
            If amount <> 0 Then
                Dim e = CType(MemberwiseClone(), Entry)
                e.Compte = compte
                e.Tiers = tiers
                e.IsDebit = isDebit Xor amount < 0
                e.Montant = Math.Abs(amount)
                entries.Add(e)
            End If
            Return amount
        End Function
    End Class
End Class
