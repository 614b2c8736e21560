' Converts Unicode Tamil text into the ASCII character codes of the Diamond font, and lays out
' text in that font with the PdfFileWriter library and System.Drawing printing. The converter is
' one ordered chain of String.Replace calls. Consonant-plus-vowel-sign clusters go first, then
' bare consonants, then standalone vowels, so each pass sees only the Tamil text earlier passes
' left. PrintExample.Test must run before DrawTextBox or PrintPage, because it creates the
' Document, Contents, DefaultFont and PageNo those methods share. InternetConnectionState is a set
' of combinable connection-state bit flags.
Option Compare Text

Imports System.Drawing.Drawing2D
Imports System.Security.Cryptography
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Reflection
Imports Microsoft.Win32
Imports PdfFileWriter
Imports System.Drawing.Printing

Partial Module modGen

    ''' <summary>
    ''' Returns the Diamond-font ASCII form of a Tamil string by rewriting each known letter pattern
    ''' into its code. Characters that no rule matches, such as spaces, digits and punctuation, pass
    ''' through unchanged. Option Compare Text only changes VB operators such as =; String.Replace
    ''' stays case-sensitive, so codes that differ only in case, like "b" and "B" or "p" and "P",
    ''' remain distinct. Worked example: "கொடி" becomes "bfhடி" in the க block, then "டி" becomes
    ''' "o" in the ட block, giving "bfho".
    ''' </summary>
    Function Convert_Uni2Diamond_Font(ByVal strUnicode As String) As String
        Dim strAscii As String
        ' Trim removes leading and trailing spaces, so the result never keeps outer spaces. A
        ' Nothing argument also trims to an empty string and takes the early return below.
        strAscii = Trim(strUnicode)
        ' Empty or all-space input returns "" without running any replacement.
        If strAscii = "" Then
            Convert_Uni2Diamond_Font = ""
            Exit Function
        End If
        ' Replace Two Pulli One Pulli All Pulli with ";";
        ' Refering Joins to Individual char
        strAscii = strAscii.Replace("ஜௌ", "b$s")
        ' The two-part signs split around the consonant code. The ோ form gets "B" in front and "h"
        ' after, the ொ form gets "b" and "h", and ௌ gets "b" and "s".
        strAscii = strAscii.Replace("ஜோ", "B$h")
        strAscii = strAscii.Replace("ஜொ", "b$h")
        strAscii = strAscii.Replace("ஜா", "$h")
        strAscii = strAscii.Replace("ஜி", "$p")
        strAscii = strAscii.Replace("ஜீ", "$P")
        strAscii = strAscii.Replace("ஜு", "$`")
        strAscii = strAscii.Replace("ஜூ", "$~")
        ' The ெ, ே and ை signs come after the consonant in Unicode but are emitted before it here
        ' ("b", "B", "i"), so the output order differs from the input order.
        strAscii = strAscii.Replace("ஜெ", "b$")
        strAscii = strAscii.Replace("ஜே", "B$")
        strAscii = strAscii.Replace("ஜை", "i$")
        strAscii = strAscii.Replace("ஜ்", "$;")
        ' Each rule's output is pure ASCII, so no later Tamil pattern can match it again; only
        ' untouched Tamil text is still open to later rules.
        strAscii = strAscii.Replace("ஜ", "$")
        'க்ஷ
        strAscii = strAscii.Replace("க்ஷௌ", "bTs")
        strAscii = strAscii.Replace("க்ஷோ", "BTs")
        strAscii = strAscii.Replace("க்ஷொ", "bTh")
        strAscii = strAscii.Replace("க்ஷா", "Th")
        strAscii = strAscii.Replace("க்ஷி", "Tp")
        strAscii = strAscii.Replace("க்ஷீ", "TP")
        strAscii = strAscii.Replace("க்ஷு", "T`")
        strAscii = strAscii.Replace("க்ஷூ", "T~")
        strAscii = strAscii.Replace("க்ஷெ", "bT")
        strAscii = strAscii.Replace("க்ஷே", "BT")
        strAscii = strAscii.Replace("க்ஷை", "iT")
        strAscii = strAscii.Replace("க்ஷ்", "T;")
        strAscii = strAscii.Replace("க்ஷ", "T")
        'ஹ
        strAscii = strAscii.Replace("ஹௌ", "b#s")
        strAscii = strAscii.Replace("ஹோ", "B#h")
        strAscii = strAscii.Replace("ஹொ", "b#h")
        strAscii = strAscii.Replace("ஹா", "#h")
        strAscii = strAscii.Replace("ஹி", "#p")
        strAscii = strAscii.Replace("ஹீ", "#P")
        strAscii = strAscii.Replace("ஹு", "#`")
        strAscii = strAscii.Replace("ஹூ", "#~")
        strAscii = strAscii.Replace("ஹெ", "b#")
        strAscii = strAscii.Replace("ஹே", "B#")
        strAscii = strAscii.Replace("ஹை", "i#")
        strAscii = strAscii.Replace("ஹ்", "#;")
        strAscii = strAscii.Replace("ஹ", "#")
        'ஷ
        strAscii = strAscii.Replace("ஷௌ", "b&s")
        strAscii = strAscii.Replace("ஷோ", "B&h")
        strAscii = strAscii.Replace("ஷொ", "b&h")
        strAscii = strAscii.Replace("ஷா", "&h")
        strAscii = strAscii.Replace("ஷி", "&p")
        strAscii = strAscii.Replace("ஷீ", "&P")
        strAscii = strAscii.Replace("ஷு", "&`")
        strAscii = strAscii.Replace("ஷூ", "&~")
        strAscii = strAscii.Replace("ஷெ", "b&")
        strAscii = strAscii.Replace("ஷே", "B&")
        strAscii = strAscii.Replace("ஷை", "i&")
        strAscii = strAscii.Replace("ஷ்", "&;")
        strAscii = strAscii.Replace("ஷ", "&")
        'ஸ
        strAscii = strAscii.Replace("ஸௌ", "b!s")
        strAscii = strAscii.Replace("ஸோ", "B!h")
        strAscii = strAscii.Replace("ஸொ", "b!h")
        strAscii = strAscii.Replace("ஸா", "!h")
        strAscii = strAscii.Replace("ஸி", "!p")
        strAscii = strAscii.Replace("ஸீ", "!P")
        strAscii = strAscii.Replace("ஸு", "!`")
        strAscii = strAscii.Replace("ஸூ", "!~")
        strAscii = strAscii.Replace("ஸெ", "b!")
        strAscii = strAscii.Replace("ஸே", "B!")
        strAscii = strAscii.Replace("ஸை", "i!")
        strAscii = strAscii.Replace("ஸ்", "!;")
        strAscii = strAscii.Replace("ஸ", "!")

        'க
        strAscii = strAscii.Replace("கௌ", "bfs")
        strAscii = strAscii.Replace("கோ", "Bfh")
        strAscii = strAscii.Replace("கொ", "bfh")
        strAscii = strAscii.Replace("கா", "fh")
        strAscii = strAscii.Replace("கி", "fp")
        strAscii = strAscii.Replace("கீ", "fP")
        ' Some consonant-plus-vowel pairs map to one dedicated code rather than consonant code
        ' plus sign code. For example, கு yields "F" instead of "f" followed by a sign.
        strAscii = strAscii.Replace("கு", "F")
        strAscii = strAscii.Replace("கூ", "T")
        strAscii = strAscii.Replace("கெ", "bf")
        strAscii = strAscii.Replace("கே", "Bf")
        strAscii = strAscii.Replace("கை", "if")
        strAscii = strAscii.Replace("க்", "f;")
        strAscii = strAscii.Replace("க", "f")
        ' ங
        strAscii = strAscii.Replace("ஙௌ", "bAs")
        strAscii = strAscii.Replace("ஙோ", "BAh")
        strAscii = strAscii.Replace("ஙொ", "bAh")
        strAscii = strAscii.Replace("ஙா", "Ah")
        strAscii = strAscii.Replace("ஙி", "Ap")
        strAscii = strAscii.Replace("ஙீ", "AP")
        strAscii = strAscii.Replace("ஙு", "A[")
        strAscii = strAscii.Replace("ஙூ", "A{")
        strAscii = strAscii.Replace("ஙெ", "bA")
        strAscii = strAscii.Replace("ஙே", "BA")
        strAscii = strAscii.Replace("ஙை", "iA")
        strAscii = strAscii.Replace("ங்", "A;")
        strAscii = strAscii.Replace("ங", "A")
        'ச
        strAscii = strAscii.Replace("சௌ", "brs")
        strAscii = strAscii.Replace("சோ", "Brh")
        strAscii = strAscii.Replace("சொ", "brh")
        strAscii = strAscii.Replace("சா", "rh")
        strAscii = strAscii.Replace("சி", "rp")
        strAscii = strAscii.Replace("சீ", "rP")
        strAscii = strAscii.Replace("சு", "R")
        strAscii = strAscii.Replace("சூ", "R{")
        strAscii = strAscii.Replace("செ", "br")
        strAscii = strAscii.Replace("சே", "Br")
        strAscii = strAscii.Replace("சை", "ir")
        strAscii = strAscii.Replace("ச்", "r;")
        strAscii = strAscii.Replace("ச", "r")
        ' ஞ
        strAscii = strAscii.Replace("ஞௌ", "bqs")
        strAscii = strAscii.Replace("ஞோ", "Bqh")
        strAscii = strAscii.Replace("ஞொ", "bqh")
        strAscii = strAscii.Replace("ஞா", "qh")
        strAscii = strAscii.Replace("ஞி", "qp")
        strAscii = strAscii.Replace("ஞீ", "qP")
        strAscii = strAscii.Replace("ஞு", "Q")
        strAscii = strAscii.Replace("ஞூ", "Q]")
        strAscii = strAscii.Replace("ஞெ", "bq")
        strAscii = strAscii.Replace("ஞே", "Bq")
        strAscii = strAscii.Replace("ஞை", "iq")
        strAscii = strAscii.Replace("ஞ்", "q;")
        strAscii = strAscii.Replace("ஞ", "q")
        ' ட
        strAscii = strAscii.Replace("டௌ", "bls")
        strAscii = strAscii.Replace("டோ", "Blh")
        strAscii = strAscii.Replace("டொ", "blh")
        strAscii = strAscii.Replace("டா", "lh")
        ' Here the whole cluster is a single code ("o", "O") with no separate ட code, unlike டா,
        ' which keeps "l" plus "h".
        strAscii = strAscii.Replace("டி", "o")
        strAscii = strAscii.Replace("டீ", "O")
        strAscii = strAscii.Replace("டு", "L")
        strAscii = strAscii.Replace("டூ", "L]")
        strAscii = strAscii.Replace("டெ", "bl")
        strAscii = strAscii.Replace("டே", "Bl")
        strAscii = strAscii.Replace("டை", "il")
        strAscii = strAscii.Replace("ட்", "l;")
        strAscii = strAscii.Replace("ட", "l")
        ' ண
        strAscii = strAscii.Replace("ணௌ", "bzs")
        strAscii = strAscii.Replace("ணோ", "Bzh")
        strAscii = strAscii.Replace("ணொ", "bzh")
        strAscii = strAscii.Replace("ணா", "zh")
        strAscii = strAscii.Replace("ணி", "zp")
        strAscii = strAscii.Replace("ணீ", "zP")
        strAscii = strAscii.Replace("ணு", "Z")
        strAscii = strAscii.Replace("ணூ", "Z]")
        strAscii = strAscii.Replace("ணெ", "bz")
        strAscii = strAscii.Replace("ணே", "Bz")
        strAscii = strAscii.Replace("ணை", "iz")
        strAscii = strAscii.Replace("ண்", "z;")
        strAscii = strAscii.Replace("ண", "z")
        'த
        strAscii = strAscii.Replace("தௌ", "bjs")
        strAscii = strAscii.Replace("தோ", "Bjh")
        strAscii = strAscii.Replace("தொ", "bjh")
        strAscii = strAscii.Replace("தா", "jh")
        strAscii = strAscii.Replace("தி", "jp")
        strAscii = strAscii.Replace("தீ", "jP")
        strAscii = strAscii.Replace("து", "J")
        strAscii = strAscii.Replace("தூ", "J]")
        strAscii = strAscii.Replace("தெ", "bj")
        strAscii = strAscii.Replace("தே", "Bj")
        strAscii = strAscii.Replace("தை", "ij")
        strAscii = strAscii.Replace("த்", "j;")
        strAscii = strAscii.Replace("த", "j")
        'ந
        strAscii = strAscii.Replace("நௌ", "bes")
        strAscii = strAscii.Replace("நோ", "Beh")
        strAscii = strAscii.Replace("நொ", "beh")
        strAscii = strAscii.Replace("நா", "eh")
        strAscii = strAscii.Replace("நி", "ep")
        strAscii = strAscii.Replace("நீ", "eP")
        strAscii = strAscii.Replace("நு", "E")
        strAscii = strAscii.Replace("நூ", "E]")
        strAscii = strAscii.Replace("நெ", "be")
        strAscii = strAscii.Replace("நே", "Be")
        strAscii = strAscii.Replace("நை", "ie")
        strAscii = strAscii.Replace("ந்", "e;")
        strAscii = strAscii.Replace("ந", "e")
        'ன
        strAscii = strAscii.Replace("னௌ", "bds")
        strAscii = strAscii.Replace("னோ", "Bdh")
        strAscii = strAscii.Replace("னொ", "bdh")
        strAscii = strAscii.Replace("னா", "dh")
        strAscii = strAscii.Replace("னி", "dp")
        strAscii = strAscii.Replace("னீ", "dP")
        strAscii = strAscii.Replace("னு", "D")
        strAscii = strAscii.Replace("னூ", "D]")
        strAscii = strAscii.Replace("னெ", "bd")
        strAscii = strAscii.Replace("னே", "Bd")
        strAscii = strAscii.Replace("னை", "id")
        strAscii = strAscii.Replace("ன்", "d;")
        strAscii = strAscii.Replace("ன", "d")
        'ப
        strAscii = strAscii.Replace("பௌ", "bgs")
        strAscii = strAscii.Replace("போ", "Bgh")
        strAscii = strAscii.Replace("பொ", "bgh")
        strAscii = strAscii.Replace("பா", "gh")
        strAscii = strAscii.Replace("பி", "gp")
        strAscii = strAscii.Replace("பீ", "gP")
        strAscii = strAscii.Replace("பு", "g[")
        strAscii = strAscii.Replace("பூ", "g{")
        strAscii = strAscii.Replace("பெ", "bg")
        strAscii = strAscii.Replace("பே", "Bg")
        strAscii = strAscii.Replace("பை", "ig")
        strAscii = strAscii.Replace("ப்", "g;")
        strAscii = strAscii.Replace("ப", "g")
        'ம
        strAscii = strAscii.Replace("மௌ", "bks")
        strAscii = strAscii.Replace("மோ", "Bkh")
        strAscii = strAscii.Replace("மொ", "bkh")
        strAscii = strAscii.Replace("மா", "kh")
        strAscii = strAscii.Replace("மி", "kp")
        strAscii = strAscii.Replace("மீ", "kP")
        strAscii = strAscii.Replace("மு", "K")
        strAscii = strAscii.Replace("மூ", "K}")
        strAscii = strAscii.Replace("மெ", "bk")
        strAscii = strAscii.Replace("மே", "Bk")
        strAscii = strAscii.Replace("மை", "ik")
        strAscii = strAscii.Replace("ம்", "k;")
        strAscii = strAscii.Replace("ம", "k")
        'ய
        strAscii = strAscii.Replace("யௌ", "bas")
        strAscii = strAscii.Replace("யோ", "Bah")
        strAscii = strAscii.Replace("யொ", "bah")
        strAscii = strAscii.Replace("யா", "ah")
        strAscii = strAscii.Replace("யி", "ap")
        strAscii = strAscii.Replace("யீ", "aP")
        strAscii = strAscii.Replace("யு", "a[")
        strAscii = strAscii.Replace("யூ", "a{")
        strAscii = strAscii.Replace("யெ", "ba")
        strAscii = strAscii.Replace("யே", "Ba")
        strAscii = strAscii.Replace("யை", "ia")
        strAscii = strAscii.Replace("ய்", "a;")
        strAscii = strAscii.Replace("ய", "a")
        'ர
        strAscii = strAscii.Replace("ரௌ", "bus")
        strAscii = strAscii.Replace("ரோ", "Buh")
        strAscii = strAscii.Replace("ரொ", "buh")
        strAscii = strAscii.Replace("ரா", "uh")
        strAscii = strAscii.Replace("ரி", "up")
        strAscii = strAscii.Replace("ரீ", "uP")
        strAscii = strAscii.Replace("ரு", "U")
        strAscii = strAscii.Replace("ரூ", "U}")
        strAscii = strAscii.Replace("ரெ", "bu")
        strAscii = strAscii.Replace("ரே", "Bu")
        strAscii = strAscii.Replace("ரை", "iu")
        strAscii = strAscii.Replace("ர்", "u;")
        strAscii = strAscii.Replace("ர", "u")
        'ல
        strAscii = strAscii.Replace("லௌ", "bys")
        strAscii = strAscii.Replace("லோ", "Byh")
        strAscii = strAscii.Replace("லொ", "byh")
        strAscii = strAscii.Replace("லா", "yh")
        strAscii = strAscii.Replace("லி", "yp")
        strAscii = strAscii.Replace("லீ", "yP")
        strAscii = strAscii.Replace("லு", "Y")
        strAscii = strAscii.Replace("லூ", "Y]")
        strAscii = strAscii.Replace("லெ", "by")
        strAscii = strAscii.Replace("லே", "By")
        strAscii = strAscii.Replace("லை", "iy")
        strAscii = strAscii.Replace("ல்", "y;")
        strAscii = strAscii.Replace("ல", "y")
        'ள
        strAscii = strAscii.Replace("ளௌ", "bss")
        strAscii = strAscii.Replace("ளோ", "Bsh")
        strAscii = strAscii.Replace("ளொ", "bsh")
        strAscii = strAscii.Replace("ளா", "sh")
        strAscii = strAscii.Replace("ளி", "sp")
        strAscii = strAscii.Replace("ளீ", "sP")
        strAscii = strAscii.Replace("ளு", "S")
        ' For this consonant the long-u form reuses the plain consonant code "s" plus "{", while
        ' the short-u form uses the separate code "S".
        strAscii = strAscii.Replace("ளூ", "s{")
        strAscii = strAscii.Replace("ளெ", "bs")
        strAscii = strAscii.Replace("ளே", "Bs")
        strAscii = strAscii.Replace("ளை", "is")
        strAscii = strAscii.Replace("ள்", "s;")
        strAscii = strAscii.Replace("ள", "s")
        'வ
        strAscii = strAscii.Replace("வௌ", "bts")
        strAscii = strAscii.Replace("வோ", "Bth")
        strAscii = strAscii.Replace("வொ", "bth")
        strAscii = strAscii.Replace("வா", "th")
        strAscii = strAscii.Replace("வி", "tp")
        strAscii = strAscii.Replace("வீ", "tP")
        strAscii = strAscii.Replace("வு", "t[")
        strAscii = strAscii.Replace("வூ", "t{")
        strAscii = strAscii.Replace("வெ", "bt")
        strAscii = strAscii.Replace("வே", "Bt")
        strAscii = strAscii.Replace("வை", "it")
        strAscii = strAscii.Replace("வ்", "t;")
        strAscii = strAscii.Replace("வ", "t")
        'ழ
        strAscii = strAscii.Replace("ழௌ", "bHs")
        strAscii = strAscii.Replace("ழோ", "BHh")
        strAscii = strAscii.Replace("ழொ", "bHh")
        strAscii = strAscii.Replace("ழா", "Hh")
        strAscii = strAscii.Replace("ழி", "Hp")
        strAscii = strAscii.Replace("ழீ", "HP")
        strAscii = strAscii.Replace("ழு", "G")
        strAscii = strAscii.Replace("ழூ", "G}")
        strAscii = strAscii.Replace("ழெ", "bH")
        strAscii = strAscii.Replace("ழே", "BH")
        strAscii = strAscii.Replace("ழை", "iH")
        strAscii = strAscii.Replace("ழ்", "H;")
        strAscii = strAscii.Replace("ழ", "H")
        'ற
        strAscii = strAscii.Replace("றௌ", "bws")
        strAscii = strAscii.Replace("றோ", "Bwh")
        strAscii = strAscii.Replace("றொ", "bwh")
        strAscii = strAscii.Replace("றா", "wh")
        strAscii = strAscii.Replace("றி", "wp")
        strAscii = strAscii.Replace("றீ", "wP")
        strAscii = strAscii.Replace("று", "W")
        strAscii = strAscii.Replace("றூ", "W]")

        strAscii = strAscii.Replace("றெ", "bw")
        strAscii = strAscii.Replace("றே", "Bw")
        strAscii = strAscii.Replace("றை", "iw")
        strAscii = strAscii.Replace("ற்", "w;")
        strAscii = strAscii.Replace("ற", "w")


        ' For Leading Vowels
        strAscii = strAscii.Replace("அ", "m")
        strAscii = strAscii.Replace("ஆ", "M")
        strAscii = strAscii.Replace("இ", "n")
        strAscii = strAscii.Replace("ஈ", "N")
        strAscii = strAscii.Replace("உ", "c")
        strAscii = strAscii.Replace("ஊ", "C")
        strAscii = strAscii.Replace("எ", "v")
        strAscii = strAscii.Replace("ஏ", "V")
        strAscii = strAscii.Replace("ஐ", "I")
        strAscii = strAscii.Replace("ஒ", "x")
        strAscii = strAscii.Replace("ஓ", "X")
        ' This vowel is written as two codes, "x" followed by "s".
        strAscii = strAscii.Replace("ஔ", "xs")
        strAscii = strAscii.Replace("ஃ", "|")
        ' The VB function-name assignment sets the return value; the string is returned with all
        ' matched Tamil replaced and everything else as it was.
        Convert_Uni2Diamond_Font = strAscii
    End Function

    ''' <summary>
    ''' Because of the Flags attribute the members can be combined with Or and tested with And or
    ''' HasFlag. For example, &amp;H12 means LAN plus RAS_INSTALLED, and &amp;H6 means LAN plus
    ''' PROXY.
    ''' </summary>
    <Flags>
    Public Enum InternetConnectionState As Integer
        INTERNET_CONNECTION_MODEM = &H1
        INTERNET_CONNECTION_LAN = &H2
        INTERNET_CONNECTION_PROXY = &H4
        INTERNET_RAS_INSTALLED = &H10
        ''' <summary>
        ''' &amp;H8 is not assigned, so a combined value containing that bit shows no named member
        ''' for it.
        ''' </summary>
        INTERNET_CONNECTION_OFFLINE = &H20
        INTERNET_CONNECTION_CONFIGURED = &H40
    End Enum

End Module

#Region "PrintExample"
Namespace TestPdfFileWriter
    ''' <summary>
    ''' Builds a one-page PDF with fixed Diamond-font text and can also act as a PrintPage handler.
    ''' The fields below carry state from Test into the other methods, so Test must be called first.
    ''' </summary>
    Public Class PrintExample

#Region " Private Fields "
        ''' <summary>
        ''' Set by Test and used by DrawTextBox and PrintPage to create fonts and pages; both fail
        ''' while it is still Nothing.
        ''' </summary>
        Private Document As PdfDocument
        Private Page As PdfPage
        Private Contents As PdfContents
        ''' <summary>
        ''' The GDI font used by PrintPage for both row height and on-screen drawing; it is only set
        ''' in Test.
        ''' </summary>
        Private DefaultFont As Font
        ''' <summary>
        ''' Page counter read and advanced by PrintPage to decide HasMorePages; Test starts it at 1.
        ''' </summary>
        Private PageNo As Integer

        ' Store FileName
        Dim sFileName As String
#End Region

#Region " Test "
        ''' <summary>
        ''' Creates a portrait A4 document measured in inches and writes it to FileName. It then
        ''' adds one page, draws the text boxes, saves the file and opens it. Debug is passed to the
        ''' document's own Debug switch.
        ''' </summary>
        Public Sub Test(ByVal Debug As Boolean, ByVal FileName As String)

            ' Create document
            Document = New PdfDocument(PaperType.A4, False, UnitOfMeasure.Inch, FileName)

            'Store FileName
            sFileName = FileName

            ' Turn debugging on/off
            Document.Debug = Debug

            ' Set document properties
            Dim Info As PdfInfo = PdfInfo.CreatePdfInfo(Document)
            ' Document-information entries written into the PDF's metadata; they do not affect the
            ' page layout.
            Info.Title("CalroNia Certification")
            Info.Author("quaroLia Technologies")
            Info.Keywords("CalroNia")
            Info.Subject("CalroNia Certification Module")

            ' Setup
            DefaultFont = New Font("Diamond", 11, FontStyle.Regular)
            ' PrintPage counts pages upward from this value, so resetting it here restarts the
            ' five-page limit.
            PageNo = 1

            ' Create page
            Page = New PdfPage(Document)

            ' Draw page contents
            Contents = New PdfContents(Page)

            ' Must run after Page and Contents are created above, since it draws into the shared
            ' Contents field.
            DrawTextBox()

            ' Create document file
            Document.CreateFile()

            ' Starts a process on the file path just written, which relies on the system's handler
            ' for the file type to open it.
            Dim printProcess As Process = New Process()
            printProcess.StartInfo = New ProcessStartInfo(FileName)
            printProcess.Start()

        End Sub
#End Region


#Region " DrawTextBox "
        ''' <summary>
        ''' Draws the title, the body paragraph and three single-line captions onto the shared
        ''' Contents. Vertical positions are measured up from the translated origin, because PDF y
        ''' grows upward.
        ''' </summary>
        Private Sub DrawTextBox()
            Dim y As Double
            y = 9.5

            Dim TextBox As PdfFileWriter.TextBox
            Dim BoxTop As Double
            Dim BoxHeight As Double = 0

            Dim TextFont As PdfFont
            Dim TextFontBold As PdfFont
            Dim TextFontEng As PdfFont

            ' Saving the state here lets RestoreGraphicsState at the end undo the Translate, so
            ' later drawing on the same Contents is not shifted.
            Contents.SaveGraphicsState()
            ' Moves the origin 1.1 units right and up (inches here), so all x and y values below
            ' are offsets from that margin.
            Contents.Translate(1.1, 1.1)

            ' Reference height that the title, body and captions are placed from: the title at 8.5
            ' + 1.7 = 10.2, the body at 9.5, the captions below 8.5.
            BoxTop = 8.5

            'Title
            BoxHeight = 0
            ' Each TextBox is created with a width of 6.5; the body box passes 0.5 instead of 0 as
            ' its second argument.
            TextBox = New PdfFileWriter.TextBox(6.5, 0, 0.5)
            ' The final True asks PdfFileWriter to embed the font, so the Diamond font must be
            ' installed on the machine that builds the file.
            TextFont = PdfFont.CreatePdfFont(Document, "Diamond", FontStyle.Regular, True)
            TextFontBold = PdfFont.CreatePdfFont(Document, "Diamond", FontStyle.Bold, True)
            TextFontEng = PdfFont.CreatePdfFont(Document, "Arial", FontStyle.Bold, True)
            ' The literal is already in the Diamond ASCII code form, not Unicode, so it is drawn
            ' as is. vbCrLf ends the line, so the following Arial text starts on a new line.
            TextBox.AddText(TextFontBold, 13.5, PdfFileWriter.DrawStyle.Subscript, "rhd;W" & vbCrLf)
            TextBox.AddText(TextFontEng, 8.5, "C0001/2017")

            ' The centred title is placed at BoxTop + 1.7, above everything else on the page.
            Contents.DrawText(0, BoxTop + 1.7, 0, 0, 0.01, 0.05, TextBoxJustify.Center, TextBox, Nothing)
            TextBox = New PdfFileWriter.TextBox(6.5, 0.5, 0.5)

            ' One long paragraph that the box wraps to its width when drawn.
            TextBox.AddText(TextFont, 10.5, "fhl;gho tl;lk;, 41.BrD]u; fpuhkj;ijr; Bru;e;j kDjhuh; jpU.uh$d; vd;gtu; Bkw;go Kftupapy;jhd; trpj;J tUfpwhu; vd;W fpuhk tprhuizapy; bjupatUfpwJ vd;W rhd;wspf;fg;gLfpwJ. fhl;gho tl;lk;, 41.BrD]u; fpuhkj;ijr; Bru;e;j kDjhuh; jpU.uh$d; vd;gtu; Bkw;go Kftupapy;jhd; trpj;J tUfpwhu; vd;W fpuhk tprhuizapy; bjupatUfpwJ vd;W rhd;wspf;fg;gLfpwJ. fhl;gho tl;lk;, 41.BrD]u; fpuhkj;ijr; Bru;e;j kDjhuh; jpU.uh$d; vd;gtu; Bkw;go Kftupapy;jhd; trpj;J tUfpwhu; vd;W fpuhk tprhuizapy; bjupatUfpwJ vd;W rhd;wspf;fg;gLfpwJ. fhl;gho tl;lk;, 41.BrD]u; fpuhkj;ijr; Bru;e;j kDjhuh; jpU.uh$d; vd;gtu; Bkw;go Kftupapy;jhd; trpj;J tUfpwhu; vd;W fpuhk tprhuizapy; bjupatUfpwJ vd;W rhd;wspf;fg;gLfpwJ. fhl;gho tl;lk;, 41.BrD]u; fpuhkj;ijr; Bru;e;j kDjhuh; jpU.uh$d; vd;gtu; Bkw;go Kftupapy;jhd; trpj;J tUfpwhu; vd;W fpuhk tprhuizapy; bjupatUfpwJ vd;W rhd;wspf;fg;gLfpwJ. ")
            ' FitToWidth spreads words so that wrapped lines fill the box width. The body starts
            ' at BoxTop + 1.0, while the captions below are offset from BoxTop itself.
            Contents.DrawText(-0.2, BoxTop + 1.0, 0, 0, 0.1, 0.05, TextBoxJustify.FitToWidth, TextBox, Nothing)


            ' The running offset starts from the drawn body's height plus 10%. If the body box
            ' were 2.0 high, the offset would be 2.2 and the first caption would sit at 8.5 - 2.2
            ' = 6.3.
            BoxHeight = TextBox.BoxHeight * 1.1
            TextBox = New PdfFileWriter.TextBox(6.5, 0, 0.5)
            TextBox.AddText(TextFont, 10.5, "nlk; : ")

            Contents.DrawText(-0.2, BoxTop - BoxHeight, 0, 0, 0.1, 0.05, TextBoxJustify.FitToWidth, TextBox, Nothing)
            ' Each caption adds its own height times a growing factor (1.2, then 1.4) to the
            ' offset. With 0.2-high captions the offset goes 2.2, then 2.44, then 2.72, so the
            ' later captions land at 6.06 and 5.78.
            BoxHeight = BoxHeight + (TextBox.BoxHeight * 1.2)
            TextBox = New PdfFileWriter.TextBox(6.5, 0, 0.5)
            TextBox.AddText(TextFont, 10.5, "ehs; : ")
            Contents.DrawText(-0.2, BoxTop - BoxHeight, 0, 0, 0.1, 0.05, TextBoxJustify.FitToWidth, TextBox, Nothing)

            BoxHeight = BoxHeight + (TextBox.BoxHeight * 1.4)
            TextBox = New PdfFileWriter.TextBox(6.5, 0, 0.5)
            TextBox.AddText(TextFont, 10.5, "fpuhk epu;thf mYtyu;")
            ' This caption is shifted to x = 4.5, so it sits toward the right edge instead of at
            ' the left like the others.
            Contents.DrawText(4.5, BoxTop - BoxHeight, 0, 0, 0.1, 0.05, TextBoxJustify.FitToWidth, TextBox, Nothing)
            ' Pairs with SaveGraphicsState above; without it the translation would stay in effect
            ' on Contents.
            Contents.RestoreGraphicsState()
        End Sub
#End Region


#Region " PrintPage "
        ''' <summary>
        ''' PrintDocument.PrintPage handler that draws one row of text per printed page. It depends
        ''' on Test having set Document, DefaultFont and PageNo. Each call also adds a new page to
        ''' Document and draws the same paragraph into it.
        ''' </summary>
        Public Sub PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)

            ' Create Graphics object
            Dim g As Graphics = e.Graphics

            ' Requests the highest-quality smoothing, interpolation, pixel offset and compositing
            ' for everything drawn on this printer page.
            g.SmoothingMode = SmoothingMode.HighQuality
            g.InterpolationMode = InterpolationMode.HighQualityBicubic
            g.PixelOffsetMode = PixelOffsetMode.HighQuality
            g.CompositingQuality = CompositingQuality.HighQuality

            ' Get page and bounds
            Dim PageRect As Rectangle = e.MarginBounds
            ' Row height is the font's line height plus 8 printer units of padding.
            Dim RowHeight As Integer = DefaultFont.Height + 8
            ' The row is inset 4 units from each side of the margin bounds, so its width is the
            ' margin width minus 8.
            Dim RowRect As New Rectangle(PageRect.X + 4, PageRect.Y + 4, PageRect.Width - 8, RowHeight)

            Dim Leading As String = ""
            Dim TextFont As PdfFont
            Dim TextFontBold As PdfFont

            ' Local Page and Contents shadow the class fields, so this drawing goes to a fresh
            ' page rather than to the page built in Test.
            Dim TextBox As New PdfFileWriter.TextBox(7, 1, 0.5)
            Dim Page As New PdfPage(Document)
            Dim Contents As New PdfContents(Page)

            TextFont = PdfFont.CreatePdfFont(Document, "Diamond", FontStyle.Regular, True)
            TextFontBold = PdfFont.CreatePdfFont(Document, "Diamond", FontStyle.Bold, True)

            ' The same Diamond-coded text as the body paragraph in DrawTextBox, without the
            ' repetition.
            Leading = "fhl;gho tl;lk;, 41.BrD]u; fpuhkj;ijr; Bru;e;j kDjhuh; jpU.uh$d; vd;gtu; Bkw;go Kftupapy;jhd; trpj;J tUfpwhu; vd;W fpuhk tprhuizapy; bjupatUfpwJ vd;W rhd;wspf;fg;gLfpwJ"

            TextBox.AddText(TextFontBold, 10, Leading)
            ' Draws the paragraph in bold onto the new PDF page, while the next statement draws
            ' the same text on the printer page with DefaultFont.
            Contents.DrawText(0.75, 11, 0.5, 5, 0.015, 0.05, TextBoxJustify.FitToWidth, TextBox, Nothing)

            ' Draw Leading
            g.DrawString(Leading, DefaultFont, Brushes.Black, RowRect)
            RowRect.Y += RowHeight

            ' Set HasMorePages
            PageNo += 1
            ' With PageNo starting at 1, calls one to four raise it to 2 through 5 and request
            ' another page. The fifth call raises it to 6 and stops, so five pages print.
            e.HasMorePages = (PageNo <= 5)

        End Sub
#End Region

    End Class
End Namespace
#End Region
