' Converts text to and from URL percent-encoding using fixed lookup tables held as shared state in
' the nested class CODAGE_URL. Encode walks the input one character at a time and replaces each
' character found in ENCODAGE with its table value, filling that table on first use. Decode scans
' left to right. At each "%" it uses the next character to choose a 3-, 6- or 9-character code,
' then looks that code up in DECODAGE3, DECODAGE6 or DECODAGE9, which are all filled together on
' the first Decode call. Space and "+" are exchanged in each direction, and characters absent from
' the tables pass through unchanged.
Option Explicit On
Option Strict On

Imports System.Text

''' <summary>
''' Holds only the nested CODAGE_URL, so callers reach the codec as _CL_HTML.CODAGE_URL.Encode and
''' _CL_HTML.CODAGE_URL.Decode, with no instance needed.
''' </summary>
Public Class _CL_HTML

#Region "Encoder / decoder des URLs"

	''' <summary>Classe CODAGE_URL
	''' INFORMATIONS :
	''' Cette classe permet d'encoder et de décoder des URL (format Text => format Web).
	''' </summary>
	Public Class CODAGE_URL

		''' <summary>
		''' Maps a one-character string to its encoded form. Keys are single characters because
		''' Encode looks up Mid(txt, i, 1). The table is empty until _Table_Encodage runs, which
		''' Encode triggers when Count is 0.
		''' </summary>
		Private Shared ENCODAGE As New Dictionary(Of String, String)
		''' <summary>
		''' Each variable gets its own New dictionary, keyed by uppercase codes of exactly 3, 6 or 9
		''' characters. Decode reads that many characters based on the letter after "%", so a code
		''' must sit in the table that matches its length or it will never be found.
		''' </summary>
		Private Shared DECODAGE3, DECODAGE6, DECODAGE9 As New Dictionary(Of String, String)


		''' <summary>
		''' Adds one entry for each code from 0 to 255. Control codes and reserved punctuation get a
		''' three-character "%XX" code, and letters, digits and "!()*-._" map to themselves. Codes
		''' 128 to 255 map to two or three escaped bytes (6 or 9 characters), always starting with
		''' "%C" or "%E", which are the prefixes Decode routes on.
		''' </summary>
		Private Shared Sub _Table_Encodage()
			' Clear comes first because Dictionary.Add throws ArgumentException on an existing
			' key, so refilling a table that is not empty would otherwise fail.
			ENCODAGE.Clear()
			ENCODAGE.Add(vbNullChar, "%00")
			ENCODAGE.Add(Chr(1), "%01")
			ENCODAGE.Add(Chr(2), "%02")
			ENCODAGE.Add(Chr(3), "%03")
			ENCODAGE.Add(Chr(4), "%04")
			ENCODAGE.Add(Chr(5), "%05")
			ENCODAGE.Add(Chr(6), "%06")
			ENCODAGE.Add(Chr(7), "%07")
			ENCODAGE.Add(Chr(8), "%08")
			ENCODAGE.Add(Chr(9), "%09")
			ENCODAGE.Add(Chr(10), "%0A")
			ENCODAGE.Add(Chr(11), "%0B")
			ENCODAGE.Add(Chr(12), "%0C")
			ENCODAGE.Add(Chr(13), "%0D")
			ENCODAGE.Add(Chr(14), "%0E")
			ENCODAGE.Add(Chr(15), "%0F")
			ENCODAGE.Add(Chr(16), "%10")
			ENCODAGE.Add(Chr(17), "%11")
			ENCODAGE.Add(Chr(18), "%12")
			ENCODAGE.Add(Chr(19), "%13")
			ENCODAGE.Add(Chr(20), "%14")
			ENCODAGE.Add(Chr(21), "%15")
			ENCODAGE.Add(Chr(22), "%16")
			ENCODAGE.Add(Chr(23), "%17")
			ENCODAGE.Add(Chr(24), "%18")
			ENCODAGE.Add(Chr(25), "%19")
			ENCODAGE.Add(Chr(26), "%1A")
			ENCODAGE.Add(Chr(27), "%1B")
			ENCODAGE.Add(Chr(28), "%1C")
			ENCODAGE.Add(Chr(29), "%1D")
			ENCODAGE.Add(Chr(30), "%1E")
			ENCODAGE.Add(Chr(31), "%1F")
			' Space becomes "+" rather than "%20", and "+" itself is escaped as "%2B" further
			' down, so Decode can tell a real plus from an encoded space.
			ENCODAGE.Add(" ", "+")
			' Self-mapped entries like this one give the same output as leaving the character out
			' of the table, since Encode copies characters that have no entry unchanged.
			ENCODAGE.Add("!", "!")
			ENCODAGE.Add("""", "%22")
			ENCODAGE.Add("#", "%23")
			ENCODAGE.Add("$", "%24")
			ENCODAGE.Add("%", "%25")
			ENCODAGE.Add("&", "%26")
			ENCODAGE.Add("'", "%27")
			ENCODAGE.Add("(", "(")
			ENCODAGE.Add(")", ")")
			ENCODAGE.Add("*", "*")
			ENCODAGE.Add("+", "%2B")
			ENCODAGE.Add(",", "%2C")
			ENCODAGE.Add("-", "-")
			ENCODAGE.Add(".", ".")
			ENCODAGE.Add("/", "%2F")
			ENCODAGE.Add("0", "0")
			ENCODAGE.Add("1", "1")
			ENCODAGE.Add("2", "2")
			ENCODAGE.Add("3", "3")
			ENCODAGE.Add("4", "4")
			ENCODAGE.Add("5", "5")
			ENCODAGE.Add("6", "6")
			ENCODAGE.Add("7", "7")
			ENCODAGE.Add("8", "8")
			ENCODAGE.Add("9", "9")
			ENCODAGE.Add(":", "%3A")
			ENCODAGE.Add(";", "%3B")
			ENCODAGE.Add("<", "%3C")
			ENCODAGE.Add("=", "%3D")
			ENCODAGE.Add(">", "%3E")
			ENCODAGE.Add("?", "%3F")
			ENCODAGE.Add("@", "%40")
			ENCODAGE.Add("A", "A")
			ENCODAGE.Add("B", "B")
			ENCODAGE.Add("C", "C")
			ENCODAGE.Add("D", "D")
			ENCODAGE.Add("E", "E")
			ENCODAGE.Add("F", "F")
			ENCODAGE.Add("G", "G")
			ENCODAGE.Add("H", "H")
			ENCODAGE.Add("I", "I")
			ENCODAGE.Add("J", "J")
			ENCODAGE.Add("K", "K")
			ENCODAGE.Add("L", "L")
			ENCODAGE.Add("M", "M")
			ENCODAGE.Add("N", "N")
			ENCODAGE.Add("O", "O")
			ENCODAGE.Add("P", "P")
			ENCODAGE.Add("Q", "Q")
			ENCODAGE.Add("R", "R")
			ENCODAGE.Add("S", "S")
			ENCODAGE.Add("T", "T")
			ENCODAGE.Add("U", "U")
			ENCODAGE.Add("V", "V")
			ENCODAGE.Add("W", "W")
			ENCODAGE.Add("X", "X")
			ENCODAGE.Add("Y", "Y")
			ENCODAGE.Add("Z", "Z")
			ENCODAGE.Add("[", "%5B")
			ENCODAGE.Add("\", "%5C")
			ENCODAGE.Add("]", "%5D")
			ENCODAGE.Add("^", "%5E")
			ENCODAGE.Add("_", "_")
			ENCODAGE.Add("`", "%60")
			ENCODAGE.Add("a", "a")
			ENCODAGE.Add("b", "b")
			ENCODAGE.Add("c", "c")
			ENCODAGE.Add("d", "d")
			ENCODAGE.Add("e", "e")
			ENCODAGE.Add("f", "f")
			ENCODAGE.Add("g", "g")
			ENCODAGE.Add("h", "h")
			ENCODAGE.Add("i", "i")
			ENCODAGE.Add("j", "j")
			ENCODAGE.Add("k", "k")
			ENCODAGE.Add("l", "l")
			ENCODAGE.Add("m", "m")
			ENCODAGE.Add("n", "n")
			ENCODAGE.Add("o", "o")
			ENCODAGE.Add("p", "p")
			ENCODAGE.Add("q", "q")
			ENCODAGE.Add("r", "r")
			ENCODAGE.Add("s", "s")
			ENCODAGE.Add("t", "t")
			ENCODAGE.Add("u", "u")
			ENCODAGE.Add("v", "v")
			ENCODAGE.Add("w", "w")
			ENCODAGE.Add("x", "x")
			ENCODAGE.Add("y", "y")
			ENCODAGE.Add("z", "z")
			ENCODAGE.Add("{", "%7B")
			ENCODAGE.Add("|", "%7C")
			ENCODAGE.Add("}", "%7D")
			ENCODAGE.Add("~", "%7E")
			ENCODAGE.Add(Chr(127), "%7F")
			' For codes 128 to 255, Chr converts through the current ANSI code page, so which
			' character each key holds depends on the code page in effect when the table is built.
			' _Table_Decodage builds its values with Chr the same way.
			ENCODAGE.Add(Chr(128), "%E2%82%AC")
			ENCODAGE.Add(Chr(129), "%C2%81")
			ENCODAGE.Add(Chr(130), "%E2%80%9A")
			ENCODAGE.Add(Chr(131), "%C6%92")
			ENCODAGE.Add(Chr(132), "%E2%80%9E")
			ENCODAGE.Add(Chr(133), "%E2%80%A6")
			ENCODAGE.Add(Chr(134), "%E2%80%A0")
			ENCODAGE.Add(Chr(135), "%E2%80%A1")
			ENCODAGE.Add(Chr(136), "%CB%86")
			ENCODAGE.Add(Chr(137), "%E2%80%B0")
			ENCODAGE.Add(Chr(138), "%C5%A0")
			ENCODAGE.Add(Chr(139), "%E2%80%B9")
			ENCODAGE.Add(Chr(140), "%C5%92")
			ENCODAGE.Add(Chr(141), "%C2%8D")
			ENCODAGE.Add(Chr(142), "%C5%BD")
			ENCODAGE.Add(Chr(143), "%C2%8F")
			ENCODAGE.Add(Chr(144), "%C2%90")
			ENCODAGE.Add(Chr(145), "%E2%80%98")
			ENCODAGE.Add(Chr(146), "%E2%80%99")
			ENCODAGE.Add(Chr(147), "%E2%80%9C")
			ENCODAGE.Add(Chr(148), "%E2%80%9D")
			ENCODAGE.Add(Chr(149), "%E2%80%A2")
			ENCODAGE.Add(Chr(150), "%E2%80%93")
			ENCODAGE.Add(Chr(151), "%E2%80%94")
			ENCODAGE.Add(Chr(152), "%CB%9C")
			ENCODAGE.Add(Chr(153), "%E2%84%A2")
			ENCODAGE.Add(Chr(154), "%C5%A1")
			ENCODAGE.Add(Chr(155), "%E2%80%BA")
			ENCODAGE.Add(Chr(156), "%C5%93")
			ENCODAGE.Add(Chr(157), "%C2%9D")
			ENCODAGE.Add(Chr(158), "%C5%BE")
			ENCODAGE.Add(Chr(159), "%C5%B8")
			ENCODAGE.Add(Chr(160), "%C2%A0")
			ENCODAGE.Add(Chr(161), "%C2%A1")
			ENCODAGE.Add(Chr(162), "%C2%A2")
			ENCODAGE.Add(Chr(163), "%C2%A3")
			ENCODAGE.Add(Chr(164), "%C2%A4")
			ENCODAGE.Add(Chr(165), "%C2%A5")
			ENCODAGE.Add(Chr(166), "%C2%A6")
			ENCODAGE.Add(Chr(167), "%C2%A7")
			ENCODAGE.Add(Chr(168), "%C2%A8")
			ENCODAGE.Add(Chr(169), "%C2%A9")
			ENCODAGE.Add(Chr(170), "%C2%AA")
			ENCODAGE.Add(Chr(171), "%C2%AB")
			ENCODAGE.Add(Chr(172), "%C2%AC")
			ENCODAGE.Add(Chr(173), "%C2%AD")
			ENCODAGE.Add(Chr(174), "%C2%AE")
			ENCODAGE.Add(Chr(175), "%C2%AF")
			ENCODAGE.Add(Chr(176), "%C2%B0")
			ENCODAGE.Add(Chr(177), "%C2%B1")
			ENCODAGE.Add(Chr(178), "%C2%B2")
			ENCODAGE.Add(Chr(179), "%C2%B3")
			ENCODAGE.Add(Chr(180), "%C2%B4")
			ENCODAGE.Add(Chr(181), "%C2%B5")
			ENCODAGE.Add(Chr(182), "%C2%B6")
			ENCODAGE.Add(Chr(183), "%C2%B7")
			ENCODAGE.Add(Chr(184), "%C2%B8")
			ENCODAGE.Add(Chr(185), "%C2%B9")
			ENCODAGE.Add(Chr(186), "%C2%BA")
			ENCODAGE.Add(Chr(187), "%C2%BB")
			ENCODAGE.Add(Chr(188), "%C2%BC")
			ENCODAGE.Add(Chr(189), "%C2%BD")
			ENCODAGE.Add(Chr(190), "%C2%BE")
			ENCODAGE.Add(Chr(191), "%C2%BF")
			ENCODAGE.Add(Chr(192), "%C3%80")
			ENCODAGE.Add(Chr(193), "%C3%81")
			ENCODAGE.Add(Chr(194), "%C3%82")
			ENCODAGE.Add(Chr(195), "%C3%83")
			ENCODAGE.Add(Chr(196), "%C3%84")
			ENCODAGE.Add(Chr(197), "%C3%85")
			ENCODAGE.Add(Chr(198), "%C3%86")
			ENCODAGE.Add(Chr(199), "%C3%87")
			ENCODAGE.Add(Chr(200), "%C3%88")
			ENCODAGE.Add(Chr(201), "%C3%89")
			ENCODAGE.Add(Chr(202), "%C3%8A")
			ENCODAGE.Add(Chr(203), "%C3%8B")
			ENCODAGE.Add(Chr(204), "%C3%8C")
			ENCODAGE.Add(Chr(205), "%C3%8D")
			ENCODAGE.Add(Chr(206), "%C3%8E")
			ENCODAGE.Add(Chr(207), "%C3%8F")
			ENCODAGE.Add(Chr(208), "%C3%90")
			ENCODAGE.Add(Chr(209), "%C3%91")
			ENCODAGE.Add(Chr(210), "%C3%92")
			ENCODAGE.Add(Chr(211), "%C3%93")
			ENCODAGE.Add(Chr(212), "%C3%94")
			ENCODAGE.Add(Chr(213), "%C3%95")
			ENCODAGE.Add(Chr(214), "%C3%96")
			ENCODAGE.Add(Chr(215), "%C3%97")
			ENCODAGE.Add(Chr(216), "%C3%98")
			ENCODAGE.Add(Chr(217), "%C3%99")
			ENCODAGE.Add(Chr(218), "%C3%9A")
			ENCODAGE.Add(Chr(219), "%C3%9B")
			ENCODAGE.Add(Chr(220), "%C3%9C")
			ENCODAGE.Add(Chr(221), "%C3%9D")
			ENCODAGE.Add(Chr(222), "%C3%9E")
			ENCODAGE.Add(Chr(223), "%C3%9F")
			ENCODAGE.Add(Chr(224), "%C3%A0")
			ENCODAGE.Add(Chr(225), "%C3%A1")
			ENCODAGE.Add(Chr(226), "%C3%A2")
			ENCODAGE.Add(Chr(227), "%C3%A3")
			ENCODAGE.Add(Chr(228), "%C3%A4")
			ENCODAGE.Add(Chr(229), "%C3%A5")
			ENCODAGE.Add(Chr(230), "%C3%A6")
			ENCODAGE.Add(Chr(231), "%C3%A7")
			ENCODAGE.Add(Chr(232), "%C3%A8")
			ENCODAGE.Add(Chr(233), "%C3%A9")
			ENCODAGE.Add(Chr(234), "%C3%AA")
			ENCODAGE.Add(Chr(235), "%C3%AB")
			ENCODAGE.Add(Chr(236), "%C3%AC")
			ENCODAGE.Add(Chr(237), "%C3%AD")
			ENCODAGE.Add(Chr(238), "%C3%AE")
			ENCODAGE.Add(Chr(239), "%C3%AF")
			ENCODAGE.Add(Chr(240), "%C3%B0")
			ENCODAGE.Add(Chr(241), "%C3%B1")
			ENCODAGE.Add(Chr(242), "%C3%B2")
			ENCODAGE.Add(Chr(243), "%C3%B3")
			ENCODAGE.Add(Chr(244), "%C3%B4")
			ENCODAGE.Add(Chr(245), "%C3%B5")
			ENCODAGE.Add(Chr(246), "%C3%B6")
			ENCODAGE.Add(Chr(247), "%C3%B7")
			ENCODAGE.Add(Chr(248), "%C3%B8")
			ENCODAGE.Add(Chr(249), "%C3%B9")
			ENCODAGE.Add(Chr(250), "%C3%BA")
			ENCODAGE.Add(Chr(251), "%C3%BB")
			ENCODAGE.Add(Chr(252), "%C3%BC")
			ENCODAGE.Add(Chr(253), "%C3%BD")
			ENCODAGE.Add(Chr(254), "%C3%BE")
			ENCODAGE.Add(Chr(255), "%C3%BF")
		End Sub

		''' <summary>
		''' Fills the reverse tables, keyed by the code Encode writes, with the character as the
		''' value. Three-character codes go in DECODAGE3, two-byte codes in DECODAGE6, and
		''' three-byte codes in DECODAGE9. There is no entry for "+" or for self-mapped characters,
		''' because Decode handles those in its own branches.
		''' </summary>
		Private Shared Sub _Table_Decodage()
			' All three are cleared so a refill cannot throw on duplicate keys. Decode tests only
			' DECODAGE3.Count before calling, so the three tables must always be filled together
			' here.
			DECODAGE3.Clear() : DECODAGE6.Clear() : DECODAGE9.Clear()
			DECODAGE3.Add("%00", vbNullChar)
			DECODAGE3.Add("%01", Chr(1))
			DECODAGE3.Add("%02", Chr(2))
			DECODAGE3.Add("%03", Chr(3))
			DECODAGE3.Add("%04", Chr(4))
			DECODAGE3.Add("%05", Chr(5))
			DECODAGE3.Add("%06", Chr(6))
			DECODAGE3.Add("%07", Chr(7))
			DECODAGE3.Add("%08", Chr(8))
			DECODAGE3.Add("%09", Chr(9))
			DECODAGE3.Add("%0A", Chr(10))
			DECODAGE3.Add("%0B", Chr(11))
			DECODAGE3.Add("%0C", Chr(12))
			DECODAGE3.Add("%0D", Chr(13))
			DECODAGE3.Add("%0E", Chr(14))
			DECODAGE3.Add("%0F", Chr(15))
			DECODAGE3.Add("%10", Chr(16))
			DECODAGE3.Add("%11", Chr(17))
			DECODAGE3.Add("%12", Chr(18))
			DECODAGE3.Add("%13", Chr(19))
			DECODAGE3.Add("%14", Chr(20))
			DECODAGE3.Add("%15", Chr(21))
			DECODAGE3.Add("%16", Chr(22))
			DECODAGE3.Add("%17", Chr(23))
			DECODAGE3.Add("%18", Chr(24))
			DECODAGE3.Add("%19", Chr(25))
			DECODAGE3.Add("%1A", Chr(26))
			DECODAGE3.Add("%1B", Chr(27))
			DECODAGE3.Add("%1C", Chr(28))
			DECODAGE3.Add("%1D", Chr(29))
			DECODAGE3.Add("%1E", Chr(30))
			DECODAGE3.Add("%1F", Chr(31))
			DECODAGE3.Add("%22", """")
			DECODAGE3.Add("%23", "#")
			DECODAGE3.Add("%24", "$")
			DECODAGE3.Add("%25", "%")
			DECODAGE3.Add("%26", "&")
			DECODAGE3.Add("%27", "'")
			DECODAGE3.Add("%2B", "+")
			DECODAGE3.Add("%2C", ",")
			DECODAGE3.Add("%2F", "/")
			DECODAGE3.Add("%3A", ":")
			DECODAGE3.Add("%3B", ";")
			DECODAGE3.Add("%3C", "<")
			DECODAGE3.Add("%3D", "=")
			DECODAGE3.Add("%3E", ">")
			DECODAGE3.Add("%3F", "?")
			DECODAGE3.Add("%40", "@")
			DECODAGE3.Add("%5B", "[")
			DECODAGE3.Add("%5C", "\")
			DECODAGE3.Add("%5D", "]")
			DECODAGE3.Add("%5E", "^")
			DECODAGE3.Add("%60", "`")
			DECODAGE3.Add("%7B", "{")
			DECODAGE3.Add("%7C", "|")
			DECODAGE3.Add("%7D", "}")
			DECODAGE3.Add("%7E", "~")
			DECODAGE3.Add("%7F", Chr(127))
			' From here on, entries alternate between DECODAGE6 and DECODAGE9 by code length. A
			' code starting "%E" must go in DECODAGE9 and one starting "%C" in DECODAGE6, because
			' Decode picks the table from that letter alone.
			DECODAGE9.Add("%E2%82%AC", Chr(128))
			DECODAGE6.Add("%C2%81", Chr(129))
			DECODAGE9.Add("%E2%80%9A", Chr(130))
			DECODAGE6.Add("%C6%92", Chr(131))
			DECODAGE9.Add("%E2%80%9E", Chr(132))
			DECODAGE9.Add("%E2%80%A6", Chr(133))
			DECODAGE9.Add("%E2%80%A0", Chr(134))
			DECODAGE9.Add("%E2%80%A1", Chr(135))
			DECODAGE6.Add("%CB%86", Chr(136))
			DECODAGE9.Add("%E2%80%B0", Chr(137))
			DECODAGE6.Add("%C5%A0", Chr(138))
			DECODAGE9.Add("%E2%80%B9", Chr(139))
			DECODAGE6.Add("%C5%92", Chr(140))
			DECODAGE6.Add("%C2%8D", Chr(141))
			DECODAGE6.Add("%C5%BD", Chr(142))
			DECODAGE6.Add("%C2%8F", Chr(143))
			DECODAGE6.Add("%C2%90", Chr(144))
			DECODAGE9.Add("%E2%80%98", Chr(145))
			DECODAGE9.Add("%E2%80%99", Chr(146))
			DECODAGE9.Add("%E2%80%9C", Chr(147))
			DECODAGE9.Add("%E2%80%9D", Chr(148))
			DECODAGE9.Add("%E2%80%A2", Chr(149))
			DECODAGE9.Add("%E2%80%93", Chr(150))
			DECODAGE9.Add("%E2%80%94", Chr(151))
			DECODAGE6.Add("%CB%9C", Chr(152))
			DECODAGE9.Add("%E2%84%A2", Chr(153))
			DECODAGE6.Add("%C5%A1", Chr(154))
			DECODAGE9.Add("%E2%80%BA", Chr(155))
			DECODAGE6.Add("%C5%93", Chr(156))
			DECODAGE6.Add("%C2%9D", Chr(157))
			DECODAGE6.Add("%C5%BE", Chr(158))
			DECODAGE6.Add("%C5%B8", Chr(159))
			DECODAGE6.Add("%C2%A0", Chr(160))
			DECODAGE6.Add("%C2%A1", Chr(161))
			DECODAGE6.Add("%C2%A2", Chr(162))
			DECODAGE6.Add("%C2%A3", Chr(163))
			DECODAGE6.Add("%C2%A4", Chr(164))
			DECODAGE6.Add("%C2%A5", Chr(165))
			DECODAGE6.Add("%C2%A6", Chr(166))
			DECODAGE6.Add("%C2%A7", Chr(167))
			DECODAGE6.Add("%C2%A8", Chr(168))
			DECODAGE6.Add("%C2%A9", Chr(169))
			DECODAGE6.Add("%C2%AA", Chr(170))
			DECODAGE6.Add("%C2%AB", Chr(171))
			DECODAGE6.Add("%C2%AC", Chr(172))
			DECODAGE6.Add("%C2%AD", Chr(173))
			DECODAGE6.Add("%C2%AE", Chr(174))
			DECODAGE6.Add("%C2%AF", Chr(175))
			DECODAGE6.Add("%C2%B0", Chr(176))
			DECODAGE6.Add("%C2%B1", Chr(177))
			DECODAGE6.Add("%C2%B2", Chr(178))
			DECODAGE6.Add("%C2%B3", Chr(179))
			DECODAGE6.Add("%C2%B4", Chr(180))
			DECODAGE6.Add("%C2%B5", Chr(181))
			DECODAGE6.Add("%C2%B6", Chr(182))
			DECODAGE6.Add("%C2%B7", Chr(183))
			DECODAGE6.Add("%C2%B8", Chr(184))
			DECODAGE6.Add("%C2%B9", Chr(185))
			DECODAGE6.Add("%C2%BA", Chr(186))
			DECODAGE6.Add("%C2%BB", Chr(187))
			DECODAGE6.Add("%C2%BC", Chr(188))
			DECODAGE6.Add("%C2%BD", Chr(189))
			DECODAGE6.Add("%C2%BE", Chr(190))
			DECODAGE6.Add("%C2%BF", Chr(191))
			DECODAGE6.Add("%C3%80", Chr(192))
			DECODAGE6.Add("%C3%81", Chr(193))
			DECODAGE6.Add("%C3%82", Chr(194))
			DECODAGE6.Add("%C3%83", Chr(195))
			DECODAGE6.Add("%C3%84", Chr(196))
			DECODAGE6.Add("%C3%85", Chr(197))
			DECODAGE6.Add("%C3%86", Chr(198))
			DECODAGE6.Add("%C3%87", Chr(199))
			DECODAGE6.Add("%C3%88", Chr(200))
			DECODAGE6.Add("%C3%89", Chr(201))
			DECODAGE6.Add("%C3%8A", Chr(202))
			DECODAGE6.Add("%C3%8B", Chr(203))
			DECODAGE6.Add("%C3%8C", Chr(204))
			DECODAGE6.Add("%C3%8D", Chr(205))
			DECODAGE6.Add("%C3%8E", Chr(206))
			DECODAGE6.Add("%C3%8F", Chr(207))
			DECODAGE6.Add("%C3%90", Chr(208))
			DECODAGE6.Add("%C3%91", Chr(209))
			DECODAGE6.Add("%C3%92", Chr(210))
			DECODAGE6.Add("%C3%93", Chr(211))
			DECODAGE6.Add("%C3%94", Chr(212))
			DECODAGE6.Add("%C3%95", Chr(213))
			DECODAGE6.Add("%C3%96", Chr(214))
			DECODAGE6.Add("%C3%97", Chr(215))
			DECODAGE6.Add("%C3%98", Chr(216))
			DECODAGE6.Add("%C3%99", Chr(217))
			DECODAGE6.Add("%C3%9A", Chr(218))
			DECODAGE6.Add("%C3%9B", Chr(219))
			DECODAGE6.Add("%C3%9C", Chr(220))
			DECODAGE6.Add("%C3%9D", Chr(221))
			DECODAGE6.Add("%C3%9E", Chr(222))
			DECODAGE6.Add("%C3%9F", Chr(223))
			DECODAGE6.Add("%C3%A0", Chr(224))
			DECODAGE6.Add("%C3%A1", Chr(225))
			DECODAGE6.Add("%C3%A2", Chr(226))
			DECODAGE6.Add("%C3%A3", Chr(227))
			DECODAGE6.Add("%C3%A4", Chr(228))
			DECODAGE6.Add("%C3%A5", Chr(229))
			DECODAGE6.Add("%C3%A6", Chr(230))
			DECODAGE6.Add("%C3%A7", Chr(231))
			DECODAGE6.Add("%C3%A8", Chr(232))
			DECODAGE6.Add("%C3%A9", Chr(233))
			DECODAGE6.Add("%C3%AA", Chr(234))
			DECODAGE6.Add("%C3%AB", Chr(235))
			DECODAGE6.Add("%C3%AC", Chr(236))
			DECODAGE6.Add("%C3%AD", Chr(237))
			DECODAGE6.Add("%C3%AE", Chr(238))
			DECODAGE6.Add("%C3%AF", Chr(239))
			DECODAGE6.Add("%C3%B0", Chr(240))
			DECODAGE6.Add("%C3%B1", Chr(241))
			DECODAGE6.Add("%C3%B2", Chr(242))
			DECODAGE6.Add("%C3%B3", Chr(243))
			DECODAGE6.Add("%C3%B4", Chr(244))
			DECODAGE6.Add("%C3%B5", Chr(245))
			DECODAGE6.Add("%C3%B6", Chr(246))
			DECODAGE6.Add("%C3%B7", Chr(247))
			DECODAGE6.Add("%C3%B8", Chr(248))
			DECODAGE6.Add("%C3%B9", Chr(249))
			DECODAGE6.Add("%C3%BA", Chr(250))
			DECODAGE6.Add("%C3%BB", Chr(251))
			DECODAGE6.Add("%C3%BC", Chr(252))
			DECODAGE6.Add("%C3%BD", Chr(253))
			DECODAGE6.Add("%C3%BE", Chr(254))
			DECODAGE6.Add("%C3%BF", Chr(255))
		End Sub

		''' <summary>Fonction Encode
		''' OBJECTIFS : Permet d'encoder un texte en un texte d'URL
		''' </summary>
		Public Shared Function Encode(ByVal txt As String) As String
			'vérifications
			If txt = "" Then Return ""
			' The guard above also returns "" for Nothing, since Visual Basic string comparison
			' treats Nothing as equal to "". The table is built on the first non-empty call and
			' reused after that.
			If ENCODAGE.Count = 0 Then _Table_Encodage()

			'déclarations
			Dim ret As String = ""
			' i is the 1-based character position that Mid expects, running from 1 to txt.Length.
			Dim i As Integer = 0
			Dim s As String = ""

			'code
			For i = 1 To txt.Length
				' Worked example: for "a b+", the characters taken in turn are "a", " ", "b", "+".
				' They map to "a", "+", "b", "%2B", giving "a+b%2B".
				s = Mid(txt, i, 1)
				If ENCODAGE.ContainsKey(s) Then
					ret = ret & ENCODAGE.Item(s)
				Else
					' Characters with no entry, such as any whose code lies outside the 256 Chr
					' keys, are copied as they are instead of being escaped.
					ret = ret & s
				End If
			Next

			'retour de la fonction
			Return ret
		End Function

		''' <summary>Fonction Decode
		''' OBJECTIFS : Permet de décoder un texte d'URL en un texte standard
		''' </summary>
		Public Shared Function Decode(ByVal txt As String) As String
			'vérifications
			If txt = "" Then Return ""
			' The empty-string guard above matters for the loop below. The loop tests for the end
			' only at the bottom, so it always runs at least once and relies on txt having a first
			' character.
			If DECODAGE3.Count = 0 Then _Table_Decodage()

			'déclarations
			Dim ret As String = ""
			' i is the 1-based position of the next unread character. Every branch below must move
			' it forward by at least 1, or the loop never reaches the end test.
			Dim i As Integer = 1
			Dim s As String = ""

			'code
			Do While True

				' Mid returns "" rather than throwing when the position is past the end. The
				' look-ahead below depends on this near the end of the string.
				s = Mid(txt, i, 1) 'récupère le caractère de départ
				' The character after "%" decides how much is consumed: a digit means 3
				' characters, "C" means 6, "E" means 9, and anything else drops only the "%".
				If s = "%" Then
					'le caractère de départ est un %

					'test le type de caractère pour savoir comment le décoder
					Dim s2 As String = Mid(txt, i + 1, 1) 'récupère le 2ème caractère de la chaine
					' Every 3-character key starts with a digit. Example: in "x%2By", "%" is at i
					' = 2, Mid(txt, 2, 3) is "%2B", and i moves to 5, which is "y". Only codes
					' that Encode produces are keys. Lowercase hex is read as uppercase, and any
					' other hex code such as "%20" or "%41" is read as its character. A truncated
					' code such as "%4" at the end, or one that is not hex, makes Item throw
					' KeyNotFoundException.
					If IsNumeric(s2) = True Then
						'si le caractère est un numérique, c'est un code sur 3 caractères
						Dim code As String = UCase(Mid(txt, i, 3))
						' car receives the table value when the code is known. n receives the
						' parsed hex value for the fallback branch.
						Dim car As String = Nothing
						Dim n As Integer = 0
						' Known codes come straight from the table. For example, "%2F" yields "/"
						' and i then moves past all three characters.
						If DECODAGE3.TryGetValue(code, car) Then
							ret = ret & car
						ElseIf code.Length = 3 AndAlso Integer.TryParse(code.Substring(1), System.Globalization.NumberStyles.AllowHexSpecifier, System.Globalization.CultureInfo.InvariantCulture, n) Then
							ret = ret & Chr(n)
						Else
							ret = ret & DECODAGE3.Item(code)
						End If
						' This always steps over three characters. When fewer remain, the lookup
						' above has already thrown, so i never skips past a partial code silently.
						i = i + 3

					Else
						' UCase lets lowercase letters route the same way. For example, in
						' "%C3%A9" s2 is "C", so Mid(txt, i, 6) takes the whole "%C3%A9" for the
						' DECODAGE6 lookup and i advances by 6.
						Select Case UCase(s2)
							' Lowercase hex is read as uppercase, as above. A "C" code missing from DECODAGE6,
							' or a string too short, throws KeyNotFoundException.
							Case "C" : ret = ret & DECODAGE6.Item(UCase(Mid(txt, i, 6))) : i = i + 6
							' For "%E2%80%99", s2 is "E", so all nine characters form the key for
							' DECODAGE9 and i moves to the character after the third escape.
							Case "E" : ret = ret & DECODAGE9.Item(UCase(Mid(txt, i, 9))) : i = i + 9
							' Only the "%" is discarded, and the following character is read again
							' as ordinary text on the next pass. For example, "%zq" decodes to
							' "zq" and "%A0" to "A0". A lone trailing "%" adds nothing, because s2
							' is "" there.
							Case Else : i = i + 1 'en cas d'erreur de syntaxe on avance
						End Select

					End If

				ElseIf s = "+" Then
					'le caractère de départ est un espace
					ret = ret & " " : i = i + 1

				Else
					'le caractère de départ est un autre
					ret = ret & s : i = i + 1

				End If

				'test si la fin de la chaine est atteinte
				If i > txt.Length Then Exit Do

			Loop

			'retour de la fonction
			Return ret
		End Function

	End Class
#End Region

End Class
