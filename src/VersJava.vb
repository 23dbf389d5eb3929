' Defines the object graph that XmlSerializer maps to and from the TPES_Marche XML document.
' TPES_Marche holds a header and repeated InformationMarche entries. Each entry holds one
' BlocInformationMarche plus repeated TTiers. The block holds an identification,
' FicheRecensementEco, FicheSuiviMarche and repeated attachment references. Every leaf is a small
' wrapper whose single field V becomes an attribute named V, so a value appears as an empty
' element such as <MtHT V="1500.00"/>, and coded values go through enums whose XmlEnum texts, not
' their integers, appear in the XML.
Imports System.Xml.Serialization

''' <summary>
''' Decimal keeps the rate exact, and XmlSerializer writes it with invariant formatting, so 5.5 is
''' written as V="5.5" whatever the machine's culture; if the V attribute is absent on reading, the
''' field stays 0.
''' </summary>
Public Class Base_Taux
	<XmlAttribute()> _
	Public V As Decimal
End Class
''' <summary>
''' Enum-typed wrapper: the attribute text comes from TGarAppV's XmlEnum names, so Item02 (integer
''' 1) is written as V="02", and reading a code not listed there makes deserialization fail.
''' </summary>
Public Class TGarApp
	<XmlAttribute()> _
	Public V As TGarAppV
End Class
Public Class Base_Texte50
	<XmlAttribute()> _
	Public V As String
End Class
Public Class TPrest
	<XmlAttribute()> _
	Public V As TPrestV
End Class
Public Class TCarPx
	<XmlAttribute()> _
	Public V As TCarPxV
End Class
Public Class Base_Texte250
	<XmlAttribute()> _
	Public V As String
End Class
Public Class TTypDoc
	<XmlAttribute()> _
	Public V As TTypDocV
End Class
Public Class TTypMar
	<XmlAttribute()> _
	Public V As TTypMarV
End Class
''' <summary>
''' Fields are emitted as child elements in declaration order, so moving a field here moves its
''' element in the output. A field left Nothing is omitted entirely rather than written empty, which
''' is how optional parts are left out.
''' </summary>
Public Class TFicheSuiviMarche
	''' <summary>
	''' Unqualified form puts the child element in no namespace, so it is written without prefix or
	''' namespace even when the parent carries one; every element field in this file uses the same
	''' setting.
	''' </summary>
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public TypMar As TTypMar
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public TypDoc As TTypDoc
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public IdMarIni As Base_Texte30
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public IdDocIni As Base_Texte2
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public ObjMar As Base_Texte250
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public MultiBudg As Base_Booleen
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public CarPx As TCarPx
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public Prest As TPrest
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public NatPrest As Base_Texte50
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public GarApp As TGarApp
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public DelaiGar As Base_Num2
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public MtGar As Base_Montant
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public TxGar As Base_Taux
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public TypGrp As TTypGrp
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public MtGlobSSTrait As Base_Montant
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public DteExec As Base_Date
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public DteOrdServ As Base_Date
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public MarSimp As Base_Booleen
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public Avance As TAvance
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public Penalite As Base_Booleen
End Class
Public Class Base_Texte2
	<XmlAttribute()> _
	Public V As String
End Class
Public Class Base_Alphanum10
	<XmlAttribute()> _
	Public V As String
End Class
''' <summary>
''' Numeric codes are kept as String so leading zeros survive a round trip ("000123" stays "000123",
''' where an Integer would become 123); nothing in these wrappers checks the length or that the text
''' is digits.
''' </summary>
Public Class Base_Num6
	<XmlAttribute()> _
	Public V As String
End Class
Public Class Base_Num9
	<XmlAttribute()> _
	Public V As String
End Class
Public Class TTypDep
	<XmlAttribute()> _
	Public V As TTypDepV
End Class
Public Class TCatCom
	<XmlAttribute()> _
	Public V As TCatComV
End Class
Public Class TPassation
	<XmlAttribute()> _
	Public V As TPassationV
End Class
Public Class Base_Num17
	<XmlAttribute()> _
	Public V As String
End Class
Public Class TFicheRecensementEco
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public Ppu As Base_Num17
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public Passation As TPassation
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public CatCom As TCatCom
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public TypDep As TTypDep
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public OpReseau As Base_Booleen
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public CodCPV As Base_Num9
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public NatOuvr As Base_Num6
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public MtHT As Base_Montant
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public DteNotif As Base_Date
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public DureeMar As Base_Num3
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public Section As Base_Booleen
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public Alloti As Base_Booleen
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public JOUE As Base_Alphanum10
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public PME As Base_Booleen
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public CodeAPE As Base_Alphanum4
End Class
Public Class TIdentificationMarche
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public Affect As Base_Texte10
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public IdMar As Base_Texte30
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public IdDoc As Base_Texte2
End Class
''' <summary>
''' One block per InformationMarche; any of its single-valued parts may be Nothing and is then
''' skipped on output.
''' </summary>
Public Class TBlocInformationMarche
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public IdentificationMarche As TIdentificationMarche
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public FicheRecensementEco As TFicheRecensementEco
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public FicheSuiviMarche As TFicheSuiviMarche
	''' <summary>
	''' Naming the XmlElement on an array flattens it: each entry is written as a sibling
	''' &lt;PJRef&gt; directly inside the block with no wrapping list element, and on reading every
	''' PJRef child is collected into this array. A Nothing array writes no PJRef elements.
	''' </summary>
	<XmlElement("PJRef", Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public PJRef() As TPJReference
End Class
Public Class TInformationMarche
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public BlocInformationMarche As TBlocInformationMarche
	''' <summary>
	''' Same flattening as PJRef: each TTiers becomes its own &lt;TiersMarche&gt; element following
	''' the block.
	''' </summary>
	<XmlElement("TiersMarche", Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public TiersMarche() As TTiers
End Class
Public Class TPES_MarcheEnTeteMarche
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public IdVer As Base_Num2
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public InfoDematerialisee As Base_Booleen
End Class
''' <summary>
''' Serialized directly with no XmlRoot attribute, its element name is the class name; it writes one
''' header, then zero or more InformationMarche siblings.
''' </summary>
Public Class TPES_Marche
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public EnTeteMarche As TPES_MarcheEnTeteMarche
	<XmlElement("InformationMarche", Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public InformationMarche() As TInformationMarche
End Class
Public Class Base_Alphanum2
	<XmlAttribute()> _
	Public V As String
End Class
Public Class Base_Alphanum3
	<XmlAttribute()> _
	Public V As String
End Class
Public Class Base_Num20
	<XmlAttribute()> _
	Public V As String
End Class
Public Class Base_Num14
	<XmlAttribute()> _
	Public V As String
End Class
Public Class Base_Texte7
	<XmlAttribute()> _
	Public V As String
End Class
''' <summary>
''' IdColl and FinJur use the numeric-string wrappers, so their leading zeros are kept exactly as
''' assigned.
''' </summary>
Public Class TEnTetePES
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public DteStr As Base_Date
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public IdPost As Base_Texte7
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public LibellePoste As Base_Texte38
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public IdColl As Base_Num14
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public FinJur As Base_Num20
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public CodCol As Base_Alphanum3
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public CodBud As Base_Alphanum2
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public LibelleColBud As Base_Texte38
End Class
Public Class TCarteVisite
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public Sigle As Base_Texte32
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public Adresse As Base_Texte38
End Class
''' <summary>
''' The XmlEnum text is what goes into the XML, and the integer is only the in-memory value; here
''' the two coincide, so Item2 = 2 writes "2".
''' </summary>
Public Enum TAdresseTypAdrV As Integer
	<XmlEnum("0")> Item0 = 0
	<XmlEnum("1")> Item1 = 1
	<XmlEnum("2")> Item2 = 2
End Enum
Public Enum TAvanceV As Integer
	<XmlEnum("0")> Item0 = 0
	<XmlEnum("1")> Item1 = 1
	<XmlEnum("2")> Item2 = 2
End Enum
''' <summary>
''' Codes are two-digit strings while the integers start at 0, so they are offset by one: Item03 = 2
''' is written as "03". An integer cast to this enum must use the member's integer, not the code's
''' number, and an integer with no member fails on serialization.
''' </summary>
Public Enum TCarPxV As Integer
	<XmlEnum("01")> Item01 = 0
	<XmlEnum("02")> Item02 = 1
	<XmlEnum("03")> Item03 = 2
	<XmlEnum("04")> Item04 = 3
End Enum
Public Enum TCatComV As Integer
	<XmlEnum("01")> Item01 = 0
	<XmlEnum("02")> Item02 = 1
	<XmlEnum("03")> Item03 = 2
	<XmlEnum("04")> Item04 = 3
End Enum
''' <summary>
''' Codes are not contiguous but the integers are: Item50 = 11 writes "50" and Item60 = 12 writes
''' "60". A code therefore cannot be derived from the integer by arithmetic and must go through the
''' enum member.
''' </summary>
Public Enum TCatTiersV As Integer
	<XmlEnum("01")> Item01 = 0
	<XmlEnum("20")> Item20 = 1
	<XmlEnum("21")> Item21 = 2
	<XmlEnum("22")> Item22 = 3
	<XmlEnum("23")> Item23 = 4
	<XmlEnum("24")> Item24 = 5
	<XmlEnum("25")> Item25 = 6
	<XmlEnum("26")> Item26 = 7
	<XmlEnum("27")> Item27 = 8
	<XmlEnum("28")> Item28 = 9
	<XmlEnum("29")> Item29 = 10
	<XmlEnum("50")> Item50 = 11
	<XmlEnum("60")> Item60 = 12
	<XmlEnum("61")> Item61 = 13
	<XmlEnum("62")> Item62 = 14
	<XmlEnum("63")> Item63 = 15
	<XmlEnum("64")> Item64 = 16
	<XmlEnum("65")> Item65 = 17
	<XmlEnum("70")> Item70 = 18
	<XmlEnum("71")> Item71 = 19
	<XmlEnum("72")> Item72 = 20
	<XmlEnum("73")> Item73 = 21
	<XmlEnum("74")> Item74 = 22
End Enum
Public Enum TGarAppV As Integer
	<XmlEnum("01")> Item01 = 0
	<XmlEnum("02")> Item02 = 1
	<XmlEnum("03")> Item03 = 2
End Enum
Public Enum TNatIdTiersV As Integer
	<XmlEnum("01")> Item01 = 0
	<XmlEnum("02")> Item02 = 1
	<XmlEnum("03")> Item03 = 2
	<XmlEnum("04")> Item04 = 3
End Enum
''' <summary>
''' Unlike most enums here, codes start at "00", so each integer equals its code's numeric value
''' (Item07 = 7 writes "07").
''' </summary>
Public Enum TNatJurV As Integer
	<XmlEnum("00")> Item00 = 0
	<XmlEnum("01")> Item01 = 1
	<XmlEnum("02")> Item02 = 2
	<XmlEnum("03")> Item03 = 3
	<XmlEnum("04")> Item04 = 4
	<XmlEnum("05")> Item05 = 5
	<XmlEnum("06")> Item06 = 6
	<XmlEnum("07")> Item07 = 7
	<XmlEnum("08")> Item08 = 8
	<XmlEnum("09")> Item09 = 9
	<XmlEnum("10")> Item10 = 10
	<XmlEnum("11")> Item11 = 11
End Enum
Public Enum TPJReferenceSupportV As Integer
	<XmlEnum("01")> Item01 = 0
	<XmlEnum("02")> Item02 = 1
	<XmlEnum("03")> Item03 = 2
End Enum
Public Enum TPassationV As Integer
	<XmlEnum("01")> Item01 = 0
	<XmlEnum("02")> Item02 = 1
	<XmlEnum("03")> Item03 = 2
	<XmlEnum("04")> Item04 = 3
	<XmlEnum("05")> Item05 = 4
	<XmlEnum("06")> Item06 = 5
	<XmlEnum("07")> Item07 = 6
	<XmlEnum("08")> Item08 = 7
	<XmlEnum("09")> Item09 = 8
	<XmlEnum("10")> Item10 = 9
End Enum
Public Enum TPrestV As Integer
	<XmlEnum("01")> Item01 = 0
	<XmlEnum("02")> Item02 = 1
	<XmlEnum("03")> Item03 = 2
End Enum
Public Enum TTypDepV As Integer
	<XmlEnum("01")> Item01 = 0
	<XmlEnum("02")> Item02 = 1
	<XmlEnum("03")> Item03 = 2
	<XmlEnum("04")> Item04 = 3
End Enum
Public Enum TTypDocV As Integer
	<XmlEnum("01")> Item01 = 0
	<XmlEnum("02")> Item02 = 1
	<XmlEnum("03")> Item03 = 2
	<XmlEnum("04")> Item04 = 3
	<XmlEnum("05")> Item05 = 4
	<XmlEnum("06")> Item06 = 5
	<XmlEnum("07")> Item07 = 6
	<XmlEnum("08")> Item08 = 7
	<XmlEnum("09")> Item09 = 8
End Enum
Public Enum TTypGrpV As Integer
	<XmlEnum("0")> Item0 = 0
	<XmlEnum("1")> Item1 = 1
	<XmlEnum("2")> Item2 = 2
End Enum
Public Enum TTypMarV As Integer
	<XmlEnum("01")> Item01 = 0
	<XmlEnum("02")> Item02 = 1
	<XmlEnum("03")> Item03 = 2
	<XmlEnum("04")> Item04 = 3
	<XmlEnum("05")> Item05 = 4
	<XmlEnum("06")> Item06 = 5
End Enum
Public Enum TTypTiersV As Integer
	<XmlEnum("01")> Item01 = 0
	<XmlEnum("02")> Item02 = 1
	<XmlEnum("03")> Item03 = 2
End Enum
''' <summary>
''' Same pattern as the other string wrappers: a Nothing V omits the attribute and leaves an empty
''' element.
''' </summary>
Public Class Base_Texte10
	<XmlAttribute()> _
	Public V As String
End Class
Public Class Base_Texte30
	<XmlAttribute()> _
	Public V As String
End Class
Public Class Base_Texte32
	<XmlAttribute()> _
	Public V As String
End Class
Public Class Base_Texte38
	<XmlAttribute()> _
	Public V As String
End Class
Public Class Base_Alphanum4
	<XmlAttribute()> _
	Public V As String
End Class
Public Class Base_Num2
	<XmlAttribute()> _
	Public V As String
End Class
Public Class Base_Num3
	<XmlAttribute()> _
	Public V As String
End Class
''' <summary>
''' Written as V="true" or V="false", and on reading "1" and "0" are also accepted. Being a value
''' type, an unset V is written as false rather than left out.
''' </summary>
Public Class Base_Booleen
	<XmlAttribute()> _
	Public V As Boolean
End Class
''' <summary>
''' Decimal keeps amounts such as 0.10 exact and keeps their scale, so 1500.00 is written with both
''' decimals; formatting is culture-independent and never uses an exponent.
''' </summary>
Public Class Base_Montant
	<XmlAttribute()> _
	Public V As Decimal
End Class
''' <summary>
''' DataType "date" writes only the calendar date as yyyy-MM-dd, so any time of day is lost on the
''' round trip. An unset V is written as the date of Date.MinValue rather than omitted.
''' </summary>
Public Class Base_Date
	<XmlAttribute(DataType:="date")> _
	Public V As Date
End Class
''' <summary>
''' Wraps TTypGrpV, whose single-digit codes equal their integers.
''' </summary>
Public Class TTypGrp
	<XmlAttribute()> _
	Public V As TTypGrpV
End Class
Public Class TAvance
	<XmlAttribute()> _
	Public V As TAvanceV
End Class
Public Class TTypTiers
	<XmlAttribute()> _
	Public V As TTypTiersV
End Class
Public Class TCatTiers
	<XmlAttribute()> _
	Public V As TCatTiersV
End Class
Public Class TNatJur
	<XmlAttribute()> _
	Public V As TNatJurV
End Class
Public Class TNatIdTiers
	<XmlAttribute()> _
	Public V As TNatIdTiersV
End Class
Public Class TPJReferenceSupport
	<XmlAttribute()> _
	Public V As TPJReferenceSupportV
End Class
''' <summary>
''' One attachment reference, repeated in the block through PJRef; Support's code text comes from
''' TPJReferenceSupportV, offset by one from its integers.
''' </summary>
Public Class TPJReference
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public Support As TPJReferenceSupport
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public IdUnique As Base_Texte50
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public NomPJ As Base_Texte250
End Class
''' <summary>
''' One TiersMarche entry. Four of its five members are enum wrappers, so an unknown code in any of
''' them fails deserialization of the whole document.
''' </summary>
Public Class TTiers
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public IdTiers As Base_Texte30
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public NatIdTiers As TNatIdTiers
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public CatTiers As TCatTiers
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public NatJur As TNatJur
	<XmlElement(Form:=Xml.Schema.XmlSchemaForm.Unqualified)> _
	Public TypTiers As TTypTiers
End Class
