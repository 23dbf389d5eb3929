''' <summary>
''' Checks that the market-file types serialize to and from XML through XmlSerializer. Write
''' serializes any object by its runtime type and re-parses the text as an XElement, and Names lists
''' child element names, so each test can assert element order, repeats and the values held in each
''' V attribute. The tests cover a whole file, reading one back, standalone types, and values left
''' unset.
''' </summary>
Public Class VersJavaTests
	''' <summary>
	''' The serializer is built from the runtime type, so the root element takes the type's name, as
	''' the header test checks with TEnTetePES.
	''' </summary>
	Private Shared Function Write(o As Object) As XElement
		Dim w As New StringWriter()
		Call New XmlSerializer(o.GetType()).Serialize(w, o)
		Return XElement.Parse(w.ToString())
	End Function

	''' <summary>
	''' Document order and duplicates are kept, so an array assert checks both the sequence and how
	''' many times each element repeats.
	''' </summary>
	Private Shared Function Names(e As XElement) As String()
		Return e.Elements().Select(Function(c) c.Name.LocalName).ToArray()
	End Function

	<Fact>
	Public Sub WritesAMarketFile()
		Dim culture = Thread.CurrentThread.CurrentCulture
		' fr-FR writes decimals with a comma, so this shows MtHT is written as "1234.5" whatever
		' the thread culture; Finally restores the culture so later tests are unaffected.
		Thread.CurrentThread.CurrentCulture = New CultureInfo("fr-FR")
		Try
			' The second InformationMarche, PJRef and TiersMarche entries are left empty, and the
			' expected name lists show each is still written as its own element.
			Dim m As New TPES_Marche With {
				.EnTeteMarche = New TPES_MarcheEnTeteMarche With {.IdVer = New Base_Num2 With {.V = "02"}},
				.InformationMarche = {
					New TInformationMarche With {
						.BlocInformationMarche = New TBlocInformationMarche With {
							.IdentificationMarche = New TIdentificationMarche With {.IdMar = New Base_Texte30 With {.V = "M1"}},
							.FicheRecensementEco = New TFicheRecensementEco With {.NatOuvr = New Base_Num6 With {.V = "000123"}, .MtHT = New Base_Montant With {.V = 1234.5D}},
							.FicheSuiviMarche = New TFicheSuiviMarche With {.CarPx = New TCarPx With {.V = TCarPxV.Item04}, .DteExec = New Base_Date With {.V = New Date(2024, 3, 1)}},
							.PJRef = {New TPJReference(), New TPJReference()}},
						.TiersMarche = {New TTiers With {.CatTiers = New TCatTiers With {.V = TCatTiersV.Item50}}, New TTiers()}},
					New TInformationMarche()}}
			Dim x = Write(m)
			Assert.Equal({"EnTeteMarche", "InformationMarche", "InformationMarche"}, Names(x))
			Dim info = x.Element("InformationMarche")
			Assert.Equal({"BlocInformationMarche", "TiersMarche", "TiersMarche"}, Names(info))
			Dim bloc = info.Element("BlocInformationMarche")
			Assert.Equal({"IdentificationMarche", "FicheRecensementEco", "FicheSuiviMarche", "PJRef", "PJRef"}, Names(bloc))
			Dim eco = bloc.Element("FicheRecensementEco")
			Assert.Equal({"NatOuvr", "MtHT"}, Names(eco))
			Assert.Equal("000123", eco.Element("NatOuvr").@V)
			Assert.Equal("1234.5", eco.Element("MtHT").@V)
			' The enum members Item04 and Item50 come out as "04" and "50".
			Assert.Equal("04", bloc.Element("FicheSuiviMarche").Element("CarPx").@V)
			' A Date holding only a day is written as yyyy-MM-dd with no time part.
			Assert.Equal("2024-03-01", bloc.Element("FicheSuiviMarche").Element("DteExec").@V)
			Assert.Equal("50", info.Element("TiersMarche").Element("CatTiers").@V)
		Finally
			Thread.CurrentThread.CurrentCulture = culture
		End Try
	End Sub

	<Fact>
	Public Sub ReadsAMarketFile()
		Dim text = <TPES_Marche>
			<EnTeteMarche><InfoDematerialisee V="true"/></EnTeteMarche>
			<InformationMarche>
				<BlocInformationMarche>
					<FicheRecensementEco><NatOuvr V="000123"/><MtHT V="1234.5"/><DteNotif V="2024-03-01"/></FicheRecensementEco>
				</BlocInformationMarche>
				<TiersMarche><IdTiers V="T1"/><CatTiers V="50"/></TiersMarche>
				<TiersMarche><IdTiers V="T2"/></TiersMarche>
			</InformationMarche>
			<InformationMarche/>
		</TPES_Marche>.ToString()
		' The empty second InformationMarche still becomes an array entry, giving a length of 2.
		Dim m = CType(New XmlSerializer(GetType(TPES_Marche)).Deserialize(New StringReader(text)), TPES_Marche)
		Assert.True(m.EnTeteMarche.InfoDematerialisee.V)
		Assert.Equal(2, m.InformationMarche.Length)
		Dim eco = m.InformationMarche(0).BlocInformationMarche.FicheRecensementEco
		Assert.Equal("000123", eco.NatOuvr.V)
		Assert.Equal(1234.5D, eco.MtHT.V)
		Assert.Equal(New Date(2024, 3, 1), eco.DteNotif.V)
		Dim tiers = m.InformationMarche(0).TiersMarche
		' Only the first TiersMarche has a CatTiers, so its category is checked on that entry
		' alone.
		Assert.Equal({"T1", "T2"}, tiers.Select(Function(t) t.IdTiers.V).ToArray())
		Assert.Equal(TCatTiersV.Item50, tiers(0).CatTiers.V)
	End Sub

	<Fact>
	Public Sub WritesHeaderAndCardOnTheirOwn()
		Dim header = Write(New TEnTetePES With {
			.DteStr = New Base_Date With {.V = New Date(2024, 3, 1)},
			.LibellePoste = New Base_Texte38 With {.V = "Poste"},
			.LibelleColBud = New Base_Texte38 With {.V = "Budget"}})
		Assert.Equal("TEnTetePES", header.Name.LocalName)
		Assert.Equal({"DteStr", "LibellePoste", "LibelleColBud"}, Names(header))
		Assert.Equal("2024-03-01", header.Element("DteStr").@V)
		Assert.Equal("Budget", header.Element("LibelleColBud").@V)
		Dim card = Write(New TCarteVisite With {.Sigle = New Base_Texte32 With {.V = "SIG"}, .Adresse = New Base_Texte38 With {.V = "1 rue"}})
		Assert.Equal("SIG", card.Element("Sigle").@V)
		Assert.Equal("1 rue", card.Element("Adresse").@V)
	End Sub

	<Fact>
	Public Sub UnsetValuesFollowTheFileRules()
		' A Base_Texte30 with no value still gives an IdMar element but no V attribute, while an
		' unset Base_Montant writes "0" and an unset TCatTiers writes "01".
		Dim ident = Write(New TIdentificationMarche With {.IdMar = New Base_Texte30()})
		Assert.Equal({"IdMar"}, Names(ident))
		Assert.Null(ident.Element("IdMar").Attribute("V"))
		Assert.Equal("0", Write(New Base_Montant()).@V)
		Assert.Equal("01", Write(New TCatTiers()).@V)
	End Sub
End Class
