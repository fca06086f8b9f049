Option Compare Text
Public Class frmSapTest

    ''' <summary>
    ''' These hold the credentials across clicks of Button1, so the user is prompted only while a
    ''' value is still empty.
    ''' </summary>
    Private usr As String = ""
    Private pwd As String = ""
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try

            Dim anag As BravoNor.SapAnag.AnagraficaClienti
            anag = New BravoNor.SapAnag.AnagraficaClienti
            ' Each section must be instantiated before the With block, because setting members
            ' through a Nothing reference throws a NullReferenceException.
            anag.DatiGeneraliObbligatori = New SapAnag.AnagraficaClientiDatiGeneraliObbligatori
            With anag.DatiGeneraliObbligatori
                .Fornitore = "SY12"
                .TipoOperazione = "C"
                .CodiceBp = ""
                .CategBp = "3"
                .GruppoBp = "CNAZ"
                .CodcliEsterno = "PLUTO08"
                .Title = ""
                .Name1 = "Luigino"
                .Name2 = "Neri"


                .Sort1 = "Neri"
                .Sort2 = "CNAZ"
                .Street = "Viale Europa, 1"
                .HouseNum = "1"
                .Cap = "20124"
                .City = "Milano"
                .Country = "IT"
                .Provincia = "MI"
                .Spras = "I"


                .TipoBp = "CNAZ"

                ' ReDim takes the upper bound, so (2) makes three slots, indexes 0 to 2. Each slot
                ' stays Nothing until it is assigned with New as below.
                ReDim .NumeriDiTelefono(2)
                .NumeriDiTelefono(0) = New SapAnag.AnagraficaClientiDatiGeneraliObbligatoriNumeriDiTelefono
                .NumeriDiTelefono(0).Telefono = "029876543"
                .NumeriDiTelefono(1) = New SapAnag.AnagraficaClientiDatiGeneraliObbligatoriNumeriDiTelefono
                .NumeriDiTelefono(1).Telefono = "56565656"
                .NumeriDiTelefono(2) = New SapAnag.AnagraficaClientiDatiGeneraliObbligatoriNumeriDiTelefono
                .NumeriDiTelefono(2).Telefono = "0521000000"

                ' An upper bound of (0) gives a one-element array; the mobile, email and VAT
                ' arrays below each hold one entry.
                ReDim .NumeriDiCellulare(0)
                .NumeriDiCellulare(0) = New SapAnag.AnagraficaClientiDatiGeneraliObbligatoriNumeriDiCellulare
                .NumeriDiCellulare(0).Cellulare = "029876543"

                ReDim .IndirizziEmail(0)
                .IndirizziEmail(0) = New SapAnag.AnagraficaClientiDatiGeneraliObbligatoriIndirizziEmail
                .IndirizziEmail(0).Email = "NeriLuigi@email.com"
                .IndirizziEmail(0).Remark = "il remark sarà un campo note?"

                ReDim .PartiteIva(0)
                .PartiteIva(0) = New SapAnag.AnagraficaClientiDatiGeneraliObbligatoriPartiteIva
                .PartiteIva(0).TipoIva = "IT0"
                .PartiteIva(0).PartitaIva = "IT12345678901?"

                ' The bank entry is still created, but every one of its fields is an empty string.
                ReDim .DatiBancari(0)
                .DatiBancari(0) = New SapAnag.AnagraficaClientiDatiGeneraliObbligatoriDatiBancari()
                .DatiBancari(0).ChiaveBanca = ""
                .DatiBancari(0).ChiaveControllo = ""
                .DatiBancari(0).ContoBancario = ""
                .DatiBancari(0).Iban = ""
                .DatiBancari(0).IdBanca = ""
                .DatiBancari(0).PaeseBanca = ""

            End With

            ' Sales data needs its own instance for the same reason as the general section.
            anag.DatiVendita = New BravoNor.SapAnag.AnagraficaClientiDatiVendita
            With anag.DatiVendita

                .OrgComm = "1970"
                .CanDistr = "00"
                .SettMerc = "00"
                .GruppoClienti = ""
                .UfficioVendite = ""
                .GrAddVendite = ""
                .Divisa = ""
                .PlantConsegna = "1970"
                .CondPag = "C001"
                .GrContabiliz = "01"

                ' A single tax classification entry is sent, for country IT.
                ReDim .IvaVendite(0)
                .IvaVendite(0) = New BravoNor.SapAnag.AnagraficaClientiDatiVenditaIvaVendite()
                .IvaVendite(0).ClassificazioneFiscale = "1"
                .IvaVendite(0).PaeseImposta = "IT"
                .IvaVendite(0).TipoImposta = "MWST"

                ' The one partner-function entry is created with both fields empty.
                ReDim .FunzioniPartner(0)
                .FunzioniPartner(0) = New BravoNor.SapAnag.AnagraficaClientiDatiVenditaFunzioniPartner()
                .FunzioniPartner(0).Fp = ""
                .FunzioniPartner(0).NumeroBp = ""

                .GruppoClienti1 = ""
                .GruppoClienti2 = ""
                .GruppoClienti3 = ""
                .GruppoClienti4 = ""
                .GruppoClienti5 = ""


            End With

            ' Company data is instantiated last; SendAnagrafica receives all three sections filled
            ' in.
            anag.DatiSocietari = New BravoNor.SapAnag.AnagraficaClientiDatiSocietari
            With anag.DatiSocietari

                .Societa = "1970"
                .ProceduraDiSollecito = "ZTIN"
                .BloccoSollecito = ""
                .CondizioniDiPagamento = "C30F"
                .ChiaveCondNoteCredito = ""
                .ModalitaDiPagamento1 = "B"
                .ModalitaDiPagamento2 = ""
                .ModalitaDiPagamento3 = ""
                .ModalitaDiPagamento4 = ""
                .ModalitaDiPagamento5 = ""
                .ModalitaDiPagamento6 = ""
                .ModalitaDiPagamento7 = ""
                .ModalitaDiPagamento8 = ""
                .ModalitaDiPagamento9 = ""
                .ModalitaDiPagamento10 = ""
                .BancaInterna = ""
                .CompensazioneConFornitore = ""
                .RecordStoricoPagamenti = ""
                .PagamentoIndividuale = ""
                .ContoRiconciliazione = "0173000000"
                .ChiavePerOrdin = "001"

                ' One withholding-tax entry is sent with every field empty.
                ReDim .RitenutaAcconto(0)
                .RitenutaAcconto(0) = New BravoNor.SapAnag.AnagraficaClientiDatiSocietariRitenutaAcconto()
                .RitenutaAcconto(0).CodRitenuta = ""
                .RitenutaAcconto(0).NContoCliente = ""
                .RitenutaAcconto(0).Obbl = ""
                .RitenutaAcconto(0).TipRitenuta = ""

            End With

            Dim ws As New BravoNor.SapWS
            ' InputBox returns an empty string when it is cancelled, so a cancelled prompt leaves
            ' the field empty and the next click prompts again.
            If usr = "" Then usr = InputBox("User", "Sap test user")
            If pwd = "" Then pwd = InputBox("Password", "Sap test password")
            ws.User = usr
            ws.Password = pwd
            ws.LogXML = True

            ' The result of SendAnagrafica is shown through ToString. An exception from building
            ' or sending is caught below and shown as full text.
            MsgBox(ws.SendAnagrafica(anag).ToString())

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub btnInt03_Click(sender As Object, e As EventArgs) Handles btnInt03.Click
        Try

            Dim fatt As New SapFatt.ProcessoDiFatturazione
            Dim test As New SapFatt.ProcessoDiFatturazioneTestata
            fatt.Testata = test

            'questo valore lo imposterà in core il SAP INT 20.1
            test.IdSyst = "SY05"

            test.IdFlow = "ID03"
            test.Belnr = "1621101395"
            test.Bukrs = "1904"
            test.Blart = "GA"
            ' Posting and document dates are written as yyyy-MM-dd strings, while the free text in
            ' Sgtxt uses dd/MM/yyyy.
            test.Budat = "2021-12-31"
            test.Bldat = "2021-12-31"
            test.Bktxt = "Fattura"
            test.Xblnr = "1621101395"
            test.Waers = "EUR"

            Dim cliente As New SapFatt.ProcessoDiFatturazioneCliente
            With cliente
                ' Line numbers are zero-padded to three digits and sequential: 001 is the customer
                ' line and 002 is the ledger line.
                .Buzei = "001"
                .Newko = "2002146"
                .Sgtxt = "Fattura 1621101395 del 31/12/2021"
                ' Customer amount 122 equals the ledger line's 100.00- plus its VatAmount 22.00-,
                ' so the posting balances. The trailing minus marks the opposite side.
                .Wrbtr = "122"
                .Dmbtr = "122"
                .Prctr = ""
                .Zterm = "C000"
                .Zlsch = "R"
                .Hbkid = ""
                .Zfbdt = "2022-01-04"
                .Vbund = ""
                .Zuonr = "1395/16211"
                .Newum = ""
            End With
            ' Lines are added through the Add methods, first the customer line and then the ledger
            ' line.
            fatt.AddPosizioneClienteItem(cliente)

            Dim coge As New SapFatt.ProcessoDiFatturazioneCoge
            With coge
                .Buzei = "002"
                .Newko = "141103155"
                .Sgtxt = "Fattura 1621101395 del 31/12/2021"
                ' The ledger amounts are given with two decimals and a trailing sign, while the
                ' customer amounts are plain integers.
                .Wrbtr = "100.00-"
                .Dmbtr = "100.00-"
                .Prctr = ""
                .Aufnr = "24P112010002"
                .Kostl = ""
                .Mwskz = "V8"
                .VatAmount = "22.00-"
                .Hbkid = ""
                .Valut = ""
                .Zfbdt = ""
                .Vbund = ""
                .Zuonr = "002146"
                .Bewar = ""
            End With
            fatt.AddPosizioneCogeItem(coge)

            Dim ws As New BravoNor.SapWS
            ' These locals hide the form-level usr and pwd, so this handler prompts on every click
            ' and never stores the credentials.
            Dim usr As String = InputBox("User", "Sap test user")
            Dim pwd As String = InputBox("Password", "Sap test password")
            ws.User = usr
            ws.Password = pwd
            ws.LogXML = True

            ' The response is read item by item; if item has no entries, the message box comes up
            ' empty.
            Dim res As SapFatt.ProcessoDiFatturazione_Response = ws.SendFatture(fatt)
            Dim msg As String = ""
            For Each rsp As SapFatt.ProcessoDiFatturazione_ResponseItem In res.item
                ' Each response item becomes one line in the form code - message - document, ended
                ' by vbCrLf.
                msg = msg & rsp.ReturnCode & " - " & rsp.ReturnMessage & " - " & rsp.Document & vbCrLf
            Next

            MsgBox(msg)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

End Class
