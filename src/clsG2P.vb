Public Class clsG2P

    ''' <summary>
    ''' Entry point. The language name picks one rule set, and the builder holds a copy of the text
    ''' for that handler to rewrite. A name not listed here leaves strSourceText as given, so the
    ''' caller gets its own text back. A Nothing text is appended as nothing, so a listed language
    ''' returns an empty string while an unlisted one returns Nothing.
    ''' </summary>
    Public Function WelcomeG2p(ByVal strSourceLanguage As String, ByVal strSourceText As String) As String
        Dim sb As New System.Text.StringBuilder()
        ' StringBuilder.Replace changes the builder itself and returns that same builder, so every
        ' "sb = sb.Replace(...)" in this class reassigns the one object. Each rule scans the whole
        ' text in the order written and sees what the earlier rules produced, so moving a rule
        ' changes the output.
        sb = sb.Append(strSourceText)
        Select Case strSourceLanguage
            Case "Assamese"
                strSourceText = TargetAssameseHandler(sb)
            Case "Bengali"
                strSourceText = TargetBanglaHandler(sb)
            Case "Gujarati"
                strSourceText = TargetGujaratiHandler(sb)
            Case "Hindi"
                strSourceText = TargetHindiHandler(sb)
            Case "Kannada"
                TargetVedicHandler(sb)
                strSourceText = TargetKannadaHandler(sb)
            Case "Malayalam"
                TargetVedicHandler(sb)
                strSourceText = TargetMalayalamHandler(sb)
            Case "Manipuri"
                strSourceText = TargetManipuriHandler(sb)
            Case "Nepali"
                strSourceText = TargetNepaliHandler(sb)
            Case "Odia"
                strSourceText = TargetOdiaHandler(sb)
            Case "Punjabi"
                strSourceText = TargetPunjabiHandler(sb)
            Case "Tamil"
                strSourceText = TargetTamilHandler(sb)
            Case "Telugu"
                TargetVedicHandler(sb)
                strSourceText = TargetTeluguHandler(sb)
            Case "Urdu"
                strSourceText = TargetUrduHandler(sb)
        End Select
        Return strSourceText
    End Function


    ''' <summary>
    ''' Consonants come out with "ɒ" attached, and vowel signs are added after it. The virama is
    ''' simply deleted.
    ''' </summary>
    Private Function TargetAssameseHandler(ByVal sb As System.Text.StringBuilder) As String

        sb = sb.Replace("অ", "ɒ")
        sb = sb.Replace("আ", "aː")
        sb = sb.Replace("ই", "i")
        sb = sb.Replace("ঈ", "iː")
        sb = sb.Replace("উ", "u")
        sb = sb.Replace("ঊ", "uː")
        sb = sb.Replace("ঋ", "ri")
        sb = sb.Replace("ঌ", "q")
        sb = sb.Replace("এ", "e")
        sb = sb.Replace("ঐ", "ɒj")
        sb = sb.Replace("ও", "o")
        sb = sb.Replace("ঔ", "ɒw")
        sb = sb.Replace("ক", "kɒ")
        sb = sb.Replace("খ", "kʰɒ")
        sb = sb.Replace("গ", "gɒ")
        sb = sb.Replace("ঘ", "gʱɒ")
        sb = sb.Replace("ঙ", "ŋɒ")
        sb = sb.Replace("চ", "sɒ")
        sb = sb.Replace("ছ", "sɒ")
        sb = sb.Replace("জ", "jɒ")
        sb = sb.Replace("ঝ", "jɒ")
        sb = sb.Replace("ঞ", "nɒ")
        sb = sb.Replace("ট", "tɒ")
        sb = sb.Replace("ঠ", "tʰɒ")
        sb = sb.Replace("ড়", "ɽɒ")
        sb = sb.Replace("ড", "dɒ")
        sb = sb.Replace("ঢ়", "ɽʰɒ")
        sb = sb.Replace("ঢ", "dʰɒ")
        sb = sb.Replace("ণ", "nɒ")
        sb = sb.Replace("ত", "tɒ")
        sb = sb.Replace("থ", "tʰɒ")
        sb = sb.Replace("দ", "dʰɒ")
        sb = sb.Replace("ধ", "d̪ʱɒ")
        sb = sb.Replace("ন", "nɒ")
        sb = sb.Replace("প", "pɒ")
        sb = sb.Replace("ফ", "pʰɒ")
        sb = sb.Replace("ব", "bɒ")
        sb = sb.Replace("ভ", "bʱɒ")
        sb = sb.Replace("ম", "mɒ")
        sb = sb.Replace("য়", "jɒ")
        sb = sb.Replace("য", "zɒ")
        sb = sb.Replace("ৰ", "rɒ")
        sb = sb.Replace("ল", "lɒ")
        sb = sb.Replace("শ", "xɒ")
        sb = sb.Replace("ষ", "xɒ")
        sb = sb.Replace("স", "xɒ")
        sb = sb.Replace("হ", "hɒ")
        sb = sb.Replace("ৱ", "wɒ")
        sb = sb.Replace("ং", "ɔŋ")
        sb = sb.Replace("ঃ", "ɔh")
        sb = sb.Replace("া", "aː")
        sb = sb.Replace("ি", "i")
        sb = sb.Replace("ী", "iː")
        sb = sb.Replace("ৃ", "x")
        sb = sb.Replace("়", "'a")
        sb = sb.Replace("ে", "e")
        sb = sb.Replace("ু", "u")
        sb = sb.Replace("ূ", "uː")
        sb = sb.Replace("ৈ", "ɒj")
        sb = sb.Replace("ো", "o")
        sb = sb.Replace("ৌ", "ɒw")
        sb = sb.Replace("ঁ", "ɔ̃̃")
        sb = sb.Replace("্", "")
        sb = sb.Replace("১", "1")
        sb = sb.Replace("২", "2")
        sb = sb.Replace("৩", "3")
        sb = sb.Replace("৪", "4")
        sb = sb.Replace("৫", "5")
        sb = sb.Replace("৬", "6")
        sb = sb.Replace("৭", "7")
        sb = sb.Replace("৮", "8")
        sb = sb.Replace("৯", "9")
        sb = sb.Replace("০", "0")
        sb = sb.Replace("৷", ".")
        sb = sb.Replace("৷৷", "..")
        sb = sb.Replace("ॐ", "@M")
        TargetAssameseHandler = sb.ToString()
    End Function


    ''' <summary>
    ''' Consonants come out with "ɔ" attached, and vowel signs are added after it. The virama is
    ''' simply deleted.
    ''' </summary>
    Private Function TargetBanglaHandler(ByVal sb As System.Text.StringBuilder) As String

        sb = sb.Replace("অ", "ɔ")
        sb = sb.Replace("আ", "ɑː")
        sb = sb.Replace("ই", "i")
        sb = sb.Replace("ঈ", "i")
        sb = sb.Replace("উ", "u")
        sb = sb.Replace("ঊ", "u")
        sb = sb.Replace("ঋ", "ri")
        sb = sb.Replace("ঌ", "q")
        sb = sb.Replace("এ", "æ")
        sb = sb.Replace("ঐ", "oj")
        sb = sb.Replace("ও", "o")
        sb = sb.Replace("ঔ", "ow")
        sb = sb.Replace("ক", "kɔ")
        sb = sb.Replace("খ", "kʰɔ")
        sb = sb.Replace("গ", "gɔ")
        sb = sb.Replace("ঘ", "gʱɔ")
        sb = sb.Replace("ঙ", "ŋɔ")
        sb = sb.Replace("চ", "ʧɔ")
        sb = sb.Replace("ছ", "ʧʰɔ")
        sb = sb.Replace("জ", "ʤɔ")
        sb = sb.Replace("ঝ", "ʤʱɔ")
        sb = sb.Replace("ঞ", "nɔ")
        sb = sb.Replace("ট", "ʈɔ")
        sb = sb.Replace("ঠ", "ʈʰɔ")
        sb = sb.Replace("ড়", "ɽa")
        sb = sb.Replace("ড", "ɖɔ")
        sb = sb.Replace("ঢ়", "ɽha")
        sb = sb.Replace("ঢ", "ɖʱɔ")
        sb = sb.Replace("ণ", "nɔ")
        sb = sb.Replace("ত", "t̪ɔ")
        sb = sb.Replace("থ", "tʰ̪ɔ")
        sb = sb.Replace("দ", "d̪ɔ")
        sb = sb.Replace("ধ", "d̪ʱɔ")
        sb = sb.Replace("ন", "nɔ")
        sb = sb.Replace("প", "pɔ")
        sb = sb.Replace("ফ", "pʰɔ")
        sb = sb.Replace("ব", "bɔ")
        sb = sb.Replace("ভ", "bʱɔ")
        sb = sb.Replace("ম", "mɔ")
        sb = sb.Replace("য়", "jɔ")
        sb = sb.Replace("য", "ʤɔ")
        sb = sb.Replace("র", "rɔ")
        sb = sb.Replace("ল", "lɔ")
        sb = sb.Replace("শ", "sɔ")
        sb = sb.Replace("ষ", "ʃɔ")
        sb = sb.Replace("স", "sɔ")
        sb = sb.Replace("হ", "ɦɔ")
        sb = sb.Replace("া", "ɑː")
        sb = sb.Replace("ি", "i")
        sb = sb.Replace("ী", "i")
        sb = sb.Replace("ু", "u")
        sb = sb.Replace("ূ", "u")
        sb = sb.Replace("ৃ", "ri")
        sb = sb.Replace("়", "'a")
        sb = sb.Replace("ে", "e")
        sb = sb.Replace("ৈ", "ai")
        sb = sb.Replace("ো", "o")
        sb = sb.Replace("ৌ", "au")
        sb = sb.Replace("ঁ", "m'")
        sb = sb.Replace("ং", "ɔŋ")
        sb = sb.Replace("ঃ", "ɔh")
        sb = sb.Replace("্", "")
        sb = sb.Replace("১", "1")
        sb = sb.Replace("২", "2")
        sb = sb.Replace("৩", "3")
        sb = sb.Replace("৪", "4")
        sb = sb.Replace("৫", "5")
        sb = sb.Replace("৬", "6")
        sb = sb.Replace("৭", "7")
        sb = sb.Replace("৮", "8")
        sb = sb.Replace("৯", "9")
        sb = sb.Replace("০", "0")
        sb = sb.Replace("।", ".")
        sb = sb.Replace("॥", "..")
        sb = sb.Replace("ॐ", "@M")
        TargetBanglaHandler = sb.ToString()
    End Function


    ''' <summary>
    ''' Consonants come out with "ə" attached, and vowel signs are added after it. The virama is
    ''' deleted before the vowel signs are mapped.
    ''' </summary>
    Private Function TargetGujaratiHandler(ByVal sb As System.Text.StringBuilder) As String
        sb = sb.Replace("અં", "əŋ")
        sb = sb.Replace("અઃ", "ah")
        sb = sb.Replace("અ", "ə")
        sb = sb.Replace("આ", "əː")
        sb = sb.Replace("ઇ", "i")
        sb = sb.Replace("ઈ", "iː")
        sb = sb.Replace("ઉ", "u")
        sb = sb.Replace("ઊ", "uː")
        sb = sb.Replace("ઋ", "ru")
        sb = sb.Replace("એ", "ɛ")
        sb = sb.Replace("ઐ", "əy")
        sb = sb.Replace("ઍ", "e")
        sb = sb.Replace("ઓ", "ɔ")
        sb = sb.Replace("ઔ", "əʋ")
        sb = sb.Replace("ઑ", "ao")
        sb = sb.Replace("ક", "kə")
        sb = sb.Replace("ખ", "kʰə")
        sb = sb.Replace("ગ", "gə")
        sb = sb.Replace("ઘ", "gʰə")
        sb = sb.Replace("ઙ", "ŋə")
        sb = sb.Replace("ચ", "ʧə")
        sb = sb.Replace("છ", "ʧʰə")
        sb = sb.Replace("જ", "ʤə")
        sb = sb.Replace("ઝ", "ʤʰə")
        sb = sb.Replace("ઞ", "nə")
        sb = sb.Replace("ટ", "ʈə")
        sb = sb.Replace("ઠ", "ʈʰə")
        sb = sb.Replace("ડ", "ɖə")
        sb = sb.Replace("ઢ", "ɖʰə")
        sb = sb.Replace("ણ", "ɳə")
        sb = sb.Replace("ત", "tə")
        sb = sb.Replace("થ", "tʰə")
        sb = sb.Replace("દ", "də")
        sb = sb.Replace("ધ", "dʰə")
        sb = sb.Replace("ન", "nə")
        sb = sb.Replace("પ", "pə")
        sb = sb.Replace("ફ", "pʰə")
        sb = sb.Replace("બ", "bə")
        sb = sb.Replace("ભ", "bʰə")
        sb = sb.Replace("મ", "mə")
        sb = sb.Replace("ય", "jə")
        sb = sb.Replace("ર", "rə")
        sb = sb.Replace("લ", "lə")
        sb = sb.Replace("વ", "ʋə")
        sb = sb.Replace("શ", "ʃə")
        sb = sb.Replace("ષ", "ʃə")
        sb = sb.Replace("સ", "sə")
        sb = sb.Replace("હ", "ɦə")
        sb = sb.Replace("ળ", "ɭə")
        sb = sb.Replace("્", "")
        sb = sb.Replace("ઁ", "ɔ̃̃")
        sb = sb.Replace("ા", "əː")
        sb = sb.Replace("િ", "i")
        sb = sb.Replace("ી", "iː")
        sb = sb.Replace("ુ", "u")
        sb = sb.Replace("ૂ", "uː")
        sb = sb.Replace("ૃ", "x")
        sb = sb.Replace("ે", "ɛ")
        sb = sb.Replace("ૈ", "əy")
        sb = sb.Replace("ો", "ɔ")
        sb = sb.Replace("ૌ", "əʋ")
        sb = sb.Replace("ૅ", "ao")
        sb = sb.Replace("ં", "əŋ")
        sb = sb.Replace("ઃ", "ah")
        sb = sb.Replace("૦", "0")
        sb = sb.Replace("૧", "1")
        sb = sb.Replace("૨", "2")
        sb = sb.Replace("૩", "3")
        sb = sb.Replace("૪", "4")
        sb = sb.Replace("૫", "5")
        sb = sb.Replace("૬", "6")
        sb = sb.Replace("૭", "7")
        sb = sb.Replace("૮", "8")
        sb = sb.Replace("૯", "9")
        TargetGujaratiHandler = sb.ToString()
    End Function


    ''' <summary>
    ''' Devanagari rules built on a marker. Vowel signs and the virama are first turned into "¿"
    ''' plus the vowel, and consonants then become letter plus "ə". The last rule deletes every "ə¿"
    ''' pair, which drops the inherent vowel wherever a sign or virama followed. For example "कि" →
    ''' "क¿i" → "kə¿i" → "ki". The input must not contain "¿" itself, or it will be treated as a
    ''' marker.
    ''' </summary>
    Private Function TargetHindiHandler(ByVal sb As System.Text.StringBuilder) As String
        sb = sb.Replace("ा", "¿ɑ")
        sb = sb.Replace("ि", "¿i")
        sb = sb.Replace("ी", "¿i׃")
        sb = sb.Replace("ु", "¿u")
        sb = sb.Replace("ू", "¿u׃")
        sb = sb.Replace("ृ", "¿ri")
        sb = sb.Replace("े", "¿e")
        sb = sb.Replace("ै", "¿ɛ")
        sb = sb.Replace("ॉ", "¿ɒ")
        sb = sb.Replace("ो", "¿o")
        sb = sb.Replace("ौ", "¿ɔ")
        ' This rule must run before the general anusvara rule below. An anusvara followed by a
        ' space becomes the nasal tilde and keeps its space, while any other anusvara becomes ŋ.
        sb = sb.Replace("ं ", "͂ ")
        sb = sb.Replace("ं", "ŋ")
        sb = sb.Replace("ः", "h")
        sb = sb.Replace("ँ", "͂")
        sb = sb.Replace("्", "¿")
        sb = sb.Replace("अ", "ə")
        sb = sb.Replace("आ", "ɑ")
        sb = sb.Replace("इ", "i")
        sb = sb.Replace("ई", "i׃")
        sb = sb.Replace("उ", "u")
        sb = sb.Replace("ऊ", "u׃")
        sb = sb.Replace("ऋ", "ṛ")
        sb = sb.Replace("ए", "e")
        sb = sb.Replace("ऐ", "ɛ")
        sb = sb.Replace("ऑ", "ɒ")
        sb = sb.Replace("ओ", "o")
        sb = sb.Replace("औ", "ɔ")
        sb = sb.Replace("क़", "qə")
        sb = sb.Replace("ख़", "xə")
        sb = sb.Replace("क", "kə")
        sb = sb.Replace("ख", "kʰə")
        sb = sb.Replace("ग़", "ɤə")
        sb = sb.Replace("ग", "gə")
        sb = sb.Replace("घ", "gʱə")
        sb = sb.Replace("ङ", "ŋə")
        sb = sb.Replace("च", "cə")
        sb = sb.Replace("छ", "cʰə")
        sb = sb.Replace("ज्ञ", "jɲə")
        sb = sb.Replace("ज़", "zə")
        sb = sb.Replace("ज", "ɟə")
        sb = sb.Replace("झ", "ɟʱə")
        sb = sb.Replace("ञ", "ɲə")
        sb = sb.Replace("ट", "ʈə")
        sb = sb.Replace("ठ", "ʈʰə")
        sb = sb.Replace("ड़", "ɽə")
        sb = sb.Replace("ड", "ɖə")
        sb = sb.Replace("ढ़", "ɽʱə")
        sb = sb.Replace("ढ", "ɖʱə")
        sb = sb.Replace("ण", "ɳə")
        sb = sb.Replace("त", "t̪ə")
        sb = sb.Replace("थ", "t̪ʰə")
        sb = sb.Replace("द", "d̪ə")
        sb = sb.Replace("ध", "d̪ʱə")
        sb = sb.Replace("न", "nə")
        sb = sb.Replace("प", "pə")
        sb = sb.Replace("फ़", "fə")
        sb = sb.Replace("फ", "pʰə")
        sb = sb.Replace("ब", "bə")
        sb = sb.Replace("भ", "bʱə")
        sb = sb.Replace("म", "mə")
        sb = sb.Replace("य", "jə")
        sb = sb.Replace("र", "ɾə")
        sb = sb.Replace("ल", "lə")
        sb = sb.Replace("व", "ʋə")
        sb = sb.Replace("श", "ʃə")
        sb = sb.Replace("ष", "ʂə")
        sb = sb.Replace("स", "sə")
        sb = sb.Replace("ह", "ɦə")
        sb = sb.Replace("ळ", "ɭə")
        sb = sb.Replace("क्ष", "kʂə")
        sb = sb.Replace("त्र", "t̪rə")
        sb = sb.Replace("श्र", "ʃrə")
        sb = sb.Replace("ा", "ɑ")
        sb = sb.Replace("ि", "i")
        sb = sb.Replace("ी", "i׃")
        sb = sb.Replace("ु", "u")
        sb = sb.Replace("ू", "u׃")
        sb = sb.Replace("ृ", "ri")
        sb = sb.Replace("े", "e")
        sb = sb.Replace("ै", "ɛ")
        sb = sb.Replace("ॉ", "ɒ")
        sb = sb.Replace("ो", "o")
        sb = sb.Replace("ौ", "ɔ")
        sb = sb.Replace("ं", "ŋ")
        sb = sb.Replace("ः", "h")
        sb = sb.Replace("ँ", " ͂")
        sb = sb.Replace("ऽ", "s")
        sb = sb.Replace("।", ".")
        sb = sb.Replace("॥", "..")
        sb = sb.Replace("्", "")
        sb = sb.Replace("०", "0")
        sb = sb.Replace("१", "1")
        sb = sb.Replace("२", "2")
        sb = sb.Replace("३", "3")
        sb = sb.Replace("४", "4")
        sb = sb.Replace("५", "5")
        sb = sb.Replace("६", "6")
        sb = sb.Replace("७", "7")
        sb = sb.Replace("८", "8")
        sb = sb.Replace("९", "9")
        ' Any nukta still present after the consonant rules is dropped here, after its consonant
        ' has already been mapped.
        sb = sb.Replace("़", "")
        ' This rule must stay last. Only the "ə¿" pair is removed, so a marker after anything else
        ' stays in the output. A virama works the same way: "क्" → "क¿" → "kə¿" → "k".
        sb = sb.Replace("ə¿", "")
        TargetHindiHandler = sb.ToString
    End Function


    ''' <summary>
    ''' Same marker scheme as the Hindi rules, with the "ə¿" cleanup as the last step. Nepali adds
    ''' nasal assimilation of the anusvara before the consonants are mapped.
    ''' </summary>
    Private Function TargetNepaliHandler(ByVal sb As System.Text.StringBuilder) As String
        'This function handles the phonetics when the destination language is Nepali
        sb = sb.Replace("ा", "¿ɑ")
        sb = sb.Replace("ि", "¿i")
        sb = sb.Replace("ी", "¿ī")
        sb = sb.Replace("ु", "¿u")
        sb = sb.Replace("ू", "¿ū")
        sb = sb.Replace("ृ", "¿ṛ")
        sb = sb.Replace("े", "¿e")
        sb = sb.Replace("ै", "¿əi")
        sb = sb.Replace("ॉ", "¿ɒ")
        sb = sb.Replace("ो", "¿o")
        sb = sb.Replace("ौ", "¿əu")
        ' This rule must come before the assimilation list. An anusvara followed by a space
        ' becomes the nasal tilde and keeps the space.
        sb = sb.Replace("ं ", "͂ ")
        ' An anusvara before a consonant becomes the nasal of that consonant's place. It gives ŋ
        ' before velars, ɲ before palatals and य, ɳ before retroflexes, ष and ळ, n before dentals,
        ' र, ल, श and स, and m before labials, व and ह. The following Devanagari letter is written
        ' back unchanged so the consonant rules further down still map it: "ंक" → "ŋक" → "ŋkə".
        sb = sb.Replace("ंक", "ŋक")
        sb = sb.Replace("ंख", "ŋख")
        sb = sb.Replace("ंग", "ŋग")
        sb = sb.Replace("ंग़", "ŋग़")
        sb = sb.Replace("ंघ", "ŋघ")
        sb = sb.Replace("ंङ", "ŋङ")
        sb = sb.Replace("ंच", "ɲच")
        sb = sb.Replace("ंछ", "ɲछ")
        sb = sb.Replace("ंज्ञ", "ɲज्ञ")
        sb = sb.Replace("ंज", "ɲज")
        sb = sb.Replace("ंज़", "ɲज़")
        sb = sb.Replace("ंझ", "ɲझ")
        sb = sb.Replace("ंञ", "ɲञ")
        sb = sb.Replace("ंट", "ɳट")
        sb = sb.Replace("ंठ", "ɳठ")
        sb = sb.Replace("ंड", "ɳड")
        sb = sb.Replace("ंड़", "ɳड़")
        sb = sb.Replace("ंढ", "ɳढ")
        sb = sb.Replace("ंढ़", "ɳढ़")
        sb = sb.Replace("ंण", "ɳण")
        sb = sb.Replace("ंत", "nत")
        sb = sb.Replace("ंथ", "nथ")
        sb = sb.Replace("ंद", "nद")
        sb = sb.Replace("ंध", "nध")
        sb = sb.Replace("ंन", "nन")
        sb = sb.Replace("ंप", "mप")
        sb = sb.Replace("ंफ", "mफ")
        sb = sb.Replace("ंफ़", "mफ़")
        sb = sb.Replace("ंब", "mब")
        sb = sb.Replace("ंभ", "mभ")
        sb = sb.Replace("ंम", "mम")
        sb = sb.Replace("ंय", "ɲय")
        sb = sb.Replace("ंर", "nर")
        sb = sb.Replace("ंल", "nल")
        sb = sb.Replace("ंव", "mव")
        sb = sb.Replace("ंश", "nश")
        sb = sb.Replace("ंष", "ɳष")
        sb = sb.Replace("ंस", "nस")
        sb = sb.Replace("ंह", "mह")
        sb = sb.Replace("ंळ", "ɳळ")
        ' An anusvara not caught by the list above, such as one before a vowel or at the very end
        ' of the text, becomes m.
        sb = sb.Replace("ं", "m")
        sb = sb.Replace("ः", "h")
        sb = sb.Replace("ँ", "͂")
        ' The virama marker has to come after the assimilation list, because the ज्ञ entry there
        ' matches the virama itself.
        sb = sb.Replace("्", "¿")
        sb = sb.Replace("अ", "ə")
        sb = sb.Replace("आ", "ɑ")
        sb = sb.Replace("इ", "i")
        sb = sb.Replace("ई", "ī")
        sb = sb.Replace("उ", "u")
        sb = sb.Replace("ऊ", "ū")
        sb = sb.Replace("ऋ", "ṛ")
        sb = sb.Replace("ए", "e")
        sb = sb.Replace("ऐ", "əi")
        sb = sb.Replace("ऑ", "ɔ")
        sb = sb.Replace("ओ", "o")
        sb = sb.Replace("औ", "əu")
        sb = sb.Replace("क", "kə")
        sb = sb.Replace("ख", "kʰə")
        sb = sb.Replace("क़", "kə")
        sb = sb.Replace("ख़", "kʰə")
        sb = sb.Replace("ग", "gə")
        sb = sb.Replace("ग़", "gə")
        sb = sb.Replace("घ", "gʱə")
        sb = sb.Replace("ङ", "ŋə")
        sb = sb.Replace("च", "cə")
        sb = sb.Replace("छ", "cʰə")
        sb = sb.Replace("ज्ञ", "ɟɲə")
        sb = sb.Replace("ज", "ɟə")
        sb = sb.Replace("ज़", "ɟə")
        sb = sb.Replace("झ", "ɟʱə")
        sb = sb.Replace("ञ", "ɲə")
        sb = sb.Replace("ट", "ʈə")
        sb = sb.Replace("ठ", "ʈʰə")
        sb = sb.Replace("ड", "ɖə")
        sb = sb.Replace("ड़", "ḍə")
        sb = sb.Replace("ढ", "ɖʱə")
        sb = sb.Replace("ढ़", "ḍʱə")
        sb = sb.Replace("ण", "ɳə")
        sb = sb.Replace("त", "t̪ə")
        sb = sb.Replace("थ", "t̪ʰə")
        sb = sb.Replace("द", "d̪ə")
        sb = sb.Replace("ध", "d̪ʱə")
        sb = sb.Replace("न", "nə")
        sb = sb.Replace("प", "pə")
        sb = sb.Replace("फ", "pʰə")
        sb = sb.Replace("फ़", "pʰə")
        sb = sb.Replace("ब", "bə")
        sb = sb.Replace("भ", "bʱə")
        sb = sb.Replace("म", "mə")
        sb = sb.Replace("य", "jə")
        sb = sb.Replace("र", "ɾə")
        sb = sb.Replace("ल", "lə")
        sb = sb.Replace("व", "ʋə")
        sb = sb.Replace("श", "ʃə")
        sb = sb.Replace("ष", "ʂə")
        sb = sb.Replace("स", "sə")
        sb = sb.Replace("ह", "ɦə")
        sb = sb.Replace("ळ", "ɭə")
        sb = sb.Replace("क्ष", "kʂə")
        sb = sb.Replace("त्र", "t̪rə")
        sb = sb.Replace("श्र", "ʃrə")
        sb = sb.Replace("ऽ", "s")
        sb = sb.Replace("।", ".")
        sb = sb.Replace("॥", "..")
        sb = sb.Replace("्", "")
        sb = sb.Replace("०", "0")
        sb = sb.Replace("१", "1")
        sb = sb.Replace("२", "2")
        sb = sb.Replace("३", "3")
        sb = sb.Replace("४", "4")
        sb = sb.Replace("५", "5")
        sb = sb.Replace("६", "6")
        sb = sb.Replace("७", "7")
        sb = sb.Replace("८", "8")
        sb = sb.Replace("९", "9")
        sb = sb.Replace("़", "")
        sb = sb.Replace("ə¿", "")
        TargetNepaliHandler = sb.ToString
    End Function


    ''' <summary>
    ''' Marks before ka or kha in Kannada, Malayalam or Telugu become x, and marks before pa or pha
    ''' become ɸ. The consonant itself is left for that script's own rules, and any mark found
    ''' elsewhere is removed.
    ''' </summary>
    Private Function TargetVedicHandler(ByVal sb As System.Text.StringBuilder) As String

        'We need to convert all anunasika marked Vedic varnas to single character
        'This function handles the conversion.
        'It logically precedes the next function targetmalayalamhandler
        sb = sb.Replace("ᳲಕ", "xಕ")
        sb = sb.Replace("ᳲಖ", "xಖ")
        sb = sb.Replace("ᳲക", "xക")
        sb = sb.Replace("ᳲഖ", "xഖ")
        sb = sb.Replace("ᳲక", "xక")
        sb = sb.Replace("ᳲఖ", "xఖ")
        sb = sb.Replace("ᳳka", "xಕ")
        sb = sb.Replace("ᳲಖ", "xಖ")
        sb = sb.Replace("ᳳka", "xക")
        sb = sb.Replace("ᳲഖ", "xഖ")
        sb = sb.Replace("ᳳka", "xక")
        sb = sb.Replace("ᳲఖ", "xఖ")
        sb = sb.Replace("ᳲಪ", "ɸಪ")
        sb = sb.Replace("ᳲಫ", "ɸಫ")
        sb = sb.Replace("ᳲപ", "ɸപ")
        sb = sb.Replace("ᳲഫ", "ɸഫ")
        sb = sb.Replace("ᳲప", "ɸప")
        sb = sb.Replace("ᳲఫ", "ɸఫ")
        sb = sb.Replace("ᳲ", "") 'i haven't seen any instance of kha which would leave a standalone a'.  Hence, no 'else' part mentioned
        TargetVedicHandler = sb.ToString
    End Function

    ''' <summary>
    ''' Same marker idea as Devanagari, but the inherent vowel here is "a", so the cleanup at the
    ''' end removes "a¿". Nukta handling, anusvara clusters and nukta consonants are each ordered
    ''' ahead of the plainer rules they overlap.
    ''' </summary>
    Private Function TargetKannadaHandler(ByVal sb As System.Text.StringBuilder) As String

        sb = sb.Replace("಄", "಄")    'there are two different characters which we are mapping to the same roman

        ' The second anusvara form is folded into ಂ so that the anusvara cluster rules below cover
        ' both.
        sb = sb.Replace("ೳ", "ಂ")    'there are two different characters which we are mapping to the same roman
        ' The nukta is moved ahead of candrabindu and vowel signs so that it sits right after its
        ' consonant, because the nukta consonant rules further down only match consonant plus
        ' nukta. For example "ಕಾ಼" → "ಕ಼ಾ" → "ಕ಼¿aː" → "xa¿aː" → "xaː".
        sb = sb.Replace("ಁ಼", "಼ಁ")
        sb = sb.Replace("಼್", "಼್")

        sb = sb.Replace("ಾ಼", "಼ಾ")
        sb = sb.Replace("ಿ಼", "಼ಿ")


        sb = sb.Replace("ೀ಼", "಼ೀ")
        sb = sb.Replace("ು಼", "಼ು")
        sb = sb.Replace("ೂ಼", "಼ೂ")
        sb = sb.Replace("ೃ಼", "಼ೃ")
        sb = sb.Replace("ೄ಼", "಼ೄ")
        sb = sb.Replace("ೢ಼", "಼ೢ")
        sb = sb.Replace("ೣ಼", "಼ೣ")


        sb = sb.Replace("ೆ಼", "಼ೆ")
        sb = sb.Replace("ೇ಼", "಼ೇ")
        sb = sb.Replace("ೈ಼", "಼ೈ") 'there are two different characters which we are mapping to the same roman
        sb = sb.Replace("ೊ಼", "಼ೊ")
        sb = sb.Replace("ೋ಼", "಼ೋ") 'there are two different characters which we are mapping to the same roman
        sb = sb.Replace("ೌ಼", "಼ೌ")


        sb = sb.Replace("ಀ", "͂")
        sb = sb.Replace("ಁ", "͂")
        ' The virama becomes the bare marker, so "ಕ್" → "ka¿" → "k" once the cleanup runs.
        sb = sb.Replace("್", "¿")


        sb = sb.Replace("ಾ", "¿aː")
        sb = sb.Replace("ಿ", "¿i")
        sb = sb.Replace("ೀ", "¿iː")
        sb = sb.Replace("ು", "¿u")
        sb = sb.Replace("ೂ", "¿uː")
        ' As in the Telugu and Malayalam rules, these four signs carry the marker: ಕೃ gives krɨa.
        sb = sb.Replace("ೃ", "¿rɨa")
        sb = sb.Replace("ೄ", "¿rɨaː")
        sb = sb.Replace("ೢ", "¿lɨ̆a")
        sb = sb.Replace("ೣ", "¿lɨː")


        sb = sb.Replace("ೆ", "¿e")
        sb = sb.Replace("ೇ", "¿eː")
        sb = sb.Replace("ೈ", "¿ai")  'there are two different characters which we are mapping to the same roman
        sb = sb.Replace("ೊ", "¿o")
        sb = sb.Replace("ೋ", "¿oː")  'there are two different characters which we are mapping to the same roman
        sb = sb.Replace("ೌ", "¿au")


        sb = sb.Replace("ೕ", "¿ː")  'this is not an svara embellisher.  It is anunasika marking in Vedic Kannada
        sb = sb.Replace("ೖ", "¿aːi")

        ' An anusvara before a nukta consonant must be matched before the plain anusvara clusters.
        ' Otherwise "ಂಕ಼" would take the ŋka rule and the leftover nukta would be dropped by the
        ' catch-all, giving ŋka instead of ŋxa.
        sb = sb.Replace("ಂಕ಼", "ŋxa")
        sb = sb.Replace("ಂಖ಼", "ŋxa")
        sb = sb.Replace("ಂಗ಼", "ŋɣa")
        sb = sb.Replace("ಂಘ಼", "ŋɣa")
        sb = sb.Replace("ಂಜ಼", "ɲza")
        sb = sb.Replace("ಂಝ಼", "ɲza")
        sb = sb.Replace("ಂಫ಼", "mfa")

        ' An anusvara before a stop becomes the nasal of that stop's place, and the stop is mapped
        ' in the same step with its "a": "ಂಕ" → "ŋka". These rules must run before the plain
        ' consonant rules, which would otherwise consume the consonant first.
        sb = sb.Replace("ಂಕ", "ŋka")
        sb = sb.Replace("ಂಖ", "ŋkʰa")
        sb = sb.Replace("ಂಗ", "ŋga")
        sb = sb.Replace("ಂಘ", "ŋgʱa")
        sb = sb.Replace("ಂಙ", "ŋŋa")
        sb = sb.Replace("ಂಚ", "ɲʧa")
        sb = sb.Replace("ಂಛ", "ɲʧʰa")
        sb = sb.Replace("ಂಜ", "ɲʤa")
        sb = sb.Replace("ಂಝ", "ɲʤʱa")
        sb = sb.Replace("ಂಞ", "ɲɲa")
        sb = sb.Replace("ಂಟ", "ɳʈa")
        sb = sb.Replace("ಂಠ", "ɳʈʰa")
        sb = sb.Replace("ಂಡ", "ɳɖa")
        sb = sb.Replace("ಂಢ", "ɳɖʱa")
        sb = sb.Replace("ಂಣ", "ɳɳa")
        sb = sb.Replace("ಂತ", "nta")
        sb = sb.Replace("ಂಥ", "ntʰa")
        sb = sb.Replace("ಂದ", "nda")
        sb = sb.Replace("ಂಧ", "ndʱa")
        sb = sb.Replace("ಂನ", "nna")
        sb = sb.Replace("ಂಪ", "mpa")
        sb = sb.Replace("ಂಫ", "mpʰa")
        sb = sb.Replace("ಂಬ", "mba")
        sb = sb.Replace("ಂಭ", "mbʱa")
        sb = sb.Replace("ಂಮ", "mma")
        sb = sb.Replace("ಂ", "m")

        sb = sb.Replace("ಃ", "ah")

        sb = sb.Replace("ಅ", "a")
        sb = sb.Replace("ಆ", "aː")
        sb = sb.Replace("ಇ", "i")
        sb = sb.Replace("ಈ", "iː")
        sb = sb.Replace("ಉ", "u")
        sb = sb.Replace("ಊ", "uː")
        sb = sb.Replace("ಋ", "rɨ")
        sb = sb.Replace("ೠ", "rɨː")
        sb = sb.Replace("ಌ", "lɨ̆")
        sb = sb.Replace("ೡ", "lɨː")

        sb = sb.Replace("ಎ", "e")
        sb = sb.Replace("ಏ", "eː")
        sb = sb.Replace("ಐ", "ai")
        sb = sb.Replace("ಒ", "o")
        sb = sb.Replace("ಓ", "oː")
        sb = sb.Replace("ಔ", "au")




        ' Nukta consonants must come before the plain consonants. If ಕ were mapped first, "ಕ಼"
        ' would become "ka಼" and lose the nukta to the catch-all.
        sb = sb.Replace("ಕ಼", "xa")  'the ός is being marked after the character, instead of before the immediately preceding character
        sb = sb.Replace("ಖ಼", "xa")
        sb = sb.Replace("ಗ಼", "ɣa")
        sb = sb.Replace("ಘ಼", "ɣa")
        sb = sb.Replace("ಜ಼", "za")   'there are two different characters which we are mapping to the same roman
        sb = sb.Replace("ಝ಼", "za")  'there are two different characters which we are mapping to the same roman
        sb = sb.Replace("ಫ಼", "fa")
        ' The catch-all has to follow the nukta consonant rules above, or none of them could
        ' match.
        sb = sb.Replace("಼", "")    'done as a catchall.  But this is an interesting one.  I haven't seen an instance of Sanskrit where the nukta is introduced.

        sb = sb.Replace("ಕ", "ka")
        sb = sb.Replace("ಖ", "kʰa")
        sb = sb.Replace("ಗ", "ga")
        sb = sb.Replace("ಘ", "gʱa")
        sb = sb.Replace("ಙ", "ŋa")
        sb = sb.Replace("ಚ", "ʧa")
        sb = sb.Replace("ಛ", "ʧʰa")
        sb = sb.Replace("ಜ", "ʤa")
        sb = sb.Replace("ಝ", "ʤʱa")
        sb = sb.Replace("ಞ", "ɲa")
        sb = sb.Replace("ಟ", "ʈa")
        sb = sb.Replace("ಠ", "ʈʰa")
        sb = sb.Replace("ಡ", "ɖa")
        sb = sb.Replace("ಢ", "ɖʱa")
        sb = sb.Replace("ಣ", "ɳa")
        sb = sb.Replace("ತ", "ta")
        sb = sb.Replace("ಥ", "tʰa")
        sb = sb.Replace("ದ", "da")
        sb = sb.Replace("ಧ", "dʱa")
        sb = sb.Replace("ನ", "na")
        sb = sb.Replace("ೝ", "n")
        sb = sb.Replace("ಪ", "pa")
        sb = sb.Replace("ಫ", "pʰa")
        sb = sb.Replace("ಬ", "ba")
        sb = sb.Replace("ಭ", "bʱa")
        sb = sb.Replace("ಮ", "ma")
        sb = sb.Replace("ಯ", "ja")
        sb = sb.Replace("ರ", "ɾa")
        sb = sb.Replace("ಱ", "ra")
        sb = sb.Replace("ಲ", "la")
        sb = sb.Replace("ಳ", "ɭa")
        sb = sb.Replace("ೞ", "ɻa")
        sb = sb.Replace("ವ", "ʋa")
        sb = sb.Replace("ಶ", "ʃa")
        sb = sb.Replace("ಷ", "ʂa")
        sb = sb.Replace("ಸ", "sa")
        sb = sb.Replace("ಹ", "ha")

        sb = sb.Replace("೦", "0")
        sb = sb.Replace("೧", "1")
        sb = sb.Replace("೨", "2")
        sb = sb.Replace("೩", "3")
        sb = sb.Replace("೪", "4")
        sb = sb.Replace("೫", "5")
        sb = sb.Replace("೬", "6")
        sb = sb.Replace("೭", "7")
        sb = sb.Replace("೮", "8")
        sb = sb.Replace("೯", "9")

        'there are characters used to mark the svaras - udatta, anudatta, svarita & kampa
        'but they are not used in Vedic Sanskrit
        'However, there are two characters used for anunasika marking which are eqivalent to n' and n'' respectively
        'Since they are being used to mark the following letter, i am unsure how to best handle them in romanisation.
        'Hence, for the time being, treating them as currently unknown characters here.
        sb = sb.Replace("ೱ", "x")   ' This is "n'" - single quotes are used only as verb sandhi markers, not for anusvaras.
        sb = sb.Replace("ೲ", "ɸ")   ' This is "n''" - some suspicion that this is a typo for "m"

        sb = sb.Replace("ಽ", "")   'There is no character equivalent for avagraha in kn.  So ignore the character.

        ' This rule must stay last. It drops the "a" of any consonant followed by a vowel sign or
        ' virama marker.
        sb = sb.Replace("a¿", "")

        TargetKannadaHandler = sb.ToString
    End Function


    ''' <summary>
    ''' Same marker scheme as the Kannada rules, with "a¿" removed at the end. Chillu spellings that
    ''' use the virama are resolved before the virama turns into a marker.
    ''' </summary>
    Private Function TargetMalayalamHandler(ByVal sb As System.Text.StringBuilder) As String

        sb = sb.Replace(ChrW(&HD65), ChrW(&HD65))
        sb = sb.Replace("൹", "൹")
        sb = sb.Replace("ഀ", "m")
        sb = sb.Replace("ഄ", "m")

        'in Malayalam, halanta is handled by using vertical bar viramas.  These need to get standardised to regular viramas before i can apply lipyantarana rules
        sb = sb.Replace("഻", "്") 'vertical bar virama
        sb = sb.Replace("഼", "്") 'another vertical bar virama

        'need to take care of externally formed vowels, when the necessary literal vowel unit is not present in a font.  We hack this font limitation by constructing our own constructed vowel units in the phonetic script
        'Need to be very specific, in doing this, otherwise, you will overstep common consonants
        'oo is formed by e-pollava + au-length-mark (one two-column distance character + vowel length mark extended to span both columns).  The rule will handle the consonant cases where the first character in the externally formed unit is itself an atomic unit ( e.g. va + e-pollava + au-length-mark.
        'pro-tip: Must always do the complex case first, to avoid breaking the simpler constructs.
        sb = sb.Replace("ൌ", "ൗ")
        sb = sb.Replace("ൊ", "ൊ")
        sb = sb.Replace("ോ", "ോ")
        sb = sb.Replace("ൌ", "ൗ")
        sb = sb.Replace("ഽ", "")   'There is no character equivalent for avagraha in ml.  So ignore the character.

        'Join the halanta-marked consonants to the succeeding consonants.  It is time to pay the price for the font limitation - do some transverse parsing for the handling.
        sb = sb.Replace("ണ്" & ChrW(&H200D), "ɳ")
        sb = sb.Replace("ന്" & ChrW(&H200D), "n")
        sb = sb.Replace("ര്" & ChrW(&H200D), "ɽ")  'moving ra-halanta erotion to a different glyph, so that vowel-constructed units can be handled
        sb = sb.Replace("ല്" & ChrW(&H200D), "l")
        sb = sb.Replace("ള്" & ChrW(&H200D), "ɭ")
        sb = sb.Replace("ക്" & ChrW(&H200D), "k")
        sb = sb.Replace("മ്" & ChrW(&H200D), "m")
        sb = sb.Replace("യ്" & ChrW(&H200D), "j")
        sb = sb.Replace("ഴ്" & ChrW(&H200D), "ɻ")

        sb = sb.Replace("ഁ", "͂")   'UR mapping here assumes ISCII-to-Unicode conversion retains a distinct character as the mapping output of an anunasika.

        'six dependent vowels precede the corresponding consonant, but are materialized following the consonant.
        sb = sb.Replace("ാ", "¿aː")
        sb = sb.Replace("ി", "¿i")
        sb = sb.Replace("ീ", "¿iː")
        sb = sb.Replace("ു", "¿u")
        sb = sb.Replace("ൂ", "¿uː")
        sb = sb.Replace("ൃ", "¿rɨa")
        sb = sb.Replace("ൄ", "¿rɨaː")
        sb = sb.Replace("ൢ", "¿lɨ̆a")
        sb = sb.Replace("ൣ", "¿lɨː")
        sb = sb.Replace("െ", "¿e")
        sb = sb.Replace("േ", "¿eː")
        sb = sb.Replace("ൈ", "¿ai")
        sb = sb.Replace("ൊ", "¿o")
        sb = sb.Replace("ോ", "¿oː")
        sb = sb.Replace("ൗ", "¿au")

        'Halanta in malayalam is generally (and strictly) not formed with the atomic character for halanta, rather the constituent
        'consonants have minor variations in shape, and the halanta is derived from visual inspection of the character shapes.
        sb = sb.Replace("്", "¿") 'Handle halanta (virama) - mark a marker, so that the joining rule is not triggered
        ' Any anusvara becomes m wherever it stands. Malayalam does no assimilation to the next
        ' consonant.
        sb = sb.Replace("ം", "m")
        sb = sb.Replace("ഃ", "ĥ")

        'There seems to be no need to convert na+halanta to na, except when na-halanta marks the beginning of a feminine grammatical ending
        'such as in illan (house).  In that case, the rule doesnt work.
        sb = sb.Replace("ന്" & ChrW(&H200D), "n")

        'Many of the consonants have a nearly identical shape (to the atomic form) with slight differences in pada depth.
        'However, in many other cases, the consonants are altogether different looking glyphs in their atomic form as
        'compared to their consonant-halanta form. However, the consonant here has already been mapped with the "a" vowel. 
        'So we need to use the "A" atom instead in building the "V A" unit.
        'VIRAMA might be an issue.
        sb = sb.Replace("അ", "a")
        sb = sb.Replace("ആ", "aː")
        sb = sb.Replace("ഇ", "i")
        sb = sb.Replace("ഈ", "iː")
        sb = sb.Replace("ഉ", "u")
        sb = sb.Replace("ഊ", "uː")
        sb = sb.Replace("ഋ", "rɨ")
        sb = sb.Replace("ൠ", "rɨː")
        sb = sb.Replace("ഌ", "lɨ̆")
        sb = sb.Replace("ൡ", "lɨː")
        sb = sb.Replace("എ", "e")
        sb = sb.Replace("ഏ", "eː")
        sb = sb.Replace("ഐ", "ai")
        sb = sb.Replace("ഒ", "o")
        sb = sb.Replace("ഓ", "oː")
        sb = sb.Replace("ഔ", "au")
        sb = sb.Replace("ക", "ka")
        sb = sb.Replace("ഖ", "kʰa")
        sb = sb.Replace("ഗ", "ga")
        sb = sb.Replace("ഘ", "gʰa")
        sb = sb.Replace("ങ", "ŋa")
        sb = sb.Replace("ച", "ʧa")
        sb = sb.Replace("ഛ", "ʧʰa")
        sb = sb.Replace("ജ", "ʤa")
        sb = sb.Replace("ഝ", "ʤʰa")
        sb = sb.Replace("ഞ", "ɲa")
        sb = sb.Replace("ട", "ʈa")
        sb = sb.Replace("ഺ", "ʈa")
        sb = sb.Replace("ഠ", "ʈʰa")
        sb = sb.Replace("ഡ", "ɖa")
        sb = sb.Replace("ഢ", "ɖʰa")
        sb = sb.Replace("ണ", "ɳa")
        sb = sb.Replace("ത", "t̪a")
        sb = sb.Replace("ഥ", "t̪ʰa")
        sb = sb.Replace("ദ", "d̪a")
        sb = sb.Replace("ധ", "d̪ʰa")
        sb = sb.Replace("ന", "na")
        sb = sb.Replace("ഩ", "na")
        sb = sb.Replace("പ", "pa")
        sb = sb.Replace("ഫ", "pʰa")
        sb = sb.Replace("ബ", "ba")
        sb = sb.Replace("ഭ", "bʰa")
        sb = sb.Replace("മ", "ma")
        sb = sb.Replace("യ", "ja")
        sb = sb.Replace("ര", "ɾa")
        sb = sb.Replace("ല", "la")
        sb = sb.Replace("ള", "ɭa")
        sb = sb.Replace("വ", "ʋa")
        sb = sb.Replace("ശ", "ʃa")
        sb = sb.Replace("ഷ", "ʂa")
        sb = sb.Replace("സ", "sa")
        sb = sb.Replace("ഹ", "ɦa")
        sb = sb.Replace("ഴ", "ɻa")
        sb = sb.Replace("റ", "ra")
        'the long-i,r-length,l_consonant,l-length are long vowels whose occurance is mainly theoretical.
        sb = sb.Replace("ൟ", "iː")
        sb = sb.Replace("ൎ", "r")



        'Numbers
        sb = sb.Replace("൦", "0")
        sb = sb.Replace("൧", "1")
        sb = sb.Replace("൨", "2")
        sb = sb.Replace("൩", "3")
        sb = sb.Replace("൪", "4")
        sb = sb.Replace("൫", "5")
        sb = sb.Replace("൬", "6")
        sb = sb.Replace("൭", "7")
        sb = sb.Replace("൮", "8")
        sb = sb.Replace("൯", "9")

        'Not currently sure how to handle these
        sb = sb.Replace("൘", "1/160")   'images say 1/1280, which has two issues.  Frist, slash is not a divide operator. Second, is this a font or illutration error?
        sb = sb.Replace("൙", "1/40")
        sb = sb.Replace("൚", "3/80")
        sb = sb.Replace("൛", "1/20")
        sb = sb.Replace("൜", "1/10")
        sb = sb.Replace("൝", "3/20")
        sb = sb.Replace("൞", "1/5")

        sb = sb.Replace("൰", "10")
        sb = sb.Replace("൱", "100")
        sb = sb.Replace("൲", "1000")

        'Hoping that joining is permissible with subscripted characters from different encoding nodes
        sb = sb.Replace("൳", "¼")  'says ¾ in image
        sb = sb.Replace("൴", "½")
        sb = sb.Replace("൵", "¾")  'says ¼ in image
        sb = sb.Replace("൶", "1/16")
        sb = sb.Replace("൷", "⅛")
        sb = sb.Replace("൸", "3/16")


        'atomic consonants merely stand for the four consonants na, ma, l, and la.  However in conjunct or re-formed shapes, atoms represent a physical representation size.  Hence there exist four atomic shapes and four reformed shapes for la.
        sb = sb.Replace("ൺ", "ɳ")  'halanta implied.  atomic character represents smaller physical representation size

        sb = sb.Replace("ൻ", "n")  'halanta implied

        sb = sb.Replace("ർ", "ɽ")  ' moved ra halanta here as hack to manage dependent vowels being handled.  those are handled first.
        sb = sb.Replace("ൽ", "l") 'halanta implied
        sb = sb.Replace("ൾ", "ɭ") 'life, belly, intestine
        sb = sb.Replace("ൿ", "k")  'halanta implied
        sb = sb.Replace("ൔ", "m")  'halanta implied
        sb = sb.Replace("ൕ", "j")  'halanta implied
        sb = sb.Replace("ൖ", "ɻ")  'halanta implied

        ' This rule must stay last, after every consonant has received its "a".
        sb = sb.Replace("a¿", "")   'This is how we mark trailing / isolated halanta (virama).  Dealing with it!

        TargetMalayalamHandler = sb.ToString
    End Function


    ''' <summary>
    ''' Consonant letters carry "ə", while the final letters ꯛ to ꯡ map to bare consonants. Vowel
    ''' signs, ꫶ and apun iyek become the "¿" marker, and the cleanup at the end removes "ə¿" and
    ''' then any marker left over.
    ''' </summary>
    Private Function TargetManipuriHandler(ByVal sb As System.Text.StringBuilder) As String

        'It is a meeite script.
        'we anyay handle it differently, stacking the renderings to handle phonetic sequence variations and rendering sequence constraints
        'This function handles the conversion of renderings to phonetic script
        'Another point to note - the same rendering element is used for starting a stacking as well as for stacking the second consonant, although the former is stretching horizontally, wider than starting, whereas the latter is more gracefully narrowing below the starter consonant, as per standard phonetic script rendering
        sb = sb.Replace("꯬", "̀")

        ' Each consonant + apun iyek pair is rewritten as marker, apun iyek, consonant, which
        ' moves the sign one letter back. The marker keeps the moved sign from touching the
        ' preceding consonant, so a later rule in this list cannot match that consonant and move
        ' the sign again. For example "ꯁꯀ꯭ꯂ" → "ꯁ¿꯭ꯀꯂ" → "ꯁ꯭ꯀꯂ" → "ꯁ¿ꯀꯂ" → "sə¿kələ" → "skələ".
        sb = sb.Replace("ꯀ꯭", "¿꯭ꯀ")
        sb = sb.Replace("ꯁ꯭", "¿꯭ꯁ")
        sb = sb.Replace("ꯂ꯭", "¿꯭ꯂ")
        sb = sb.Replace("ꯃ꯭", "¿꯭ꯃ")
        sb = sb.Replace("ꯄ꯭", "¿꯭ꯄ")
        sb = sb.Replace("ꯅ꯭", "¿꯭ꯅ")
        sb = sb.Replace("ꯆ꯭", "¿꯭ꯆ")
        sb = sb.Replace("ꯇ꯭", "¿꯭ꯇ")
        sb = sb.Replace("ꯈ꯭", "¿꯭ꯈ")
        sb = sb.Replace("ꯉ꯭", "¿꯭ꯉ")
        sb = sb.Replace("ꯊ꯭", "¿꯭ꯊ")
        sb = sb.Replace("ꯋ꯭", "¿꯭ꯋ")
        sb = sb.Replace("ꯌ꯭", "¿꯭ꯌ")
        sb = sb.Replace("ꯍ꯭", "¿꯭ꯍ")
        sb = sb.Replace("ꯐ꯭", "¿꯭ꯐ")
        sb = sb.Replace("ꯒ꯭", "¿꯭ꯒ")
        sb = sb.Replace("ꯓ꯭", "¿꯭ꯓ")
        sb = sb.Replace("ꯔ꯭", "¿꯭ꯔ")
        sb = sb.Replace("ꯕ꯭", "¿꯭ꯕ")
        sb = sb.Replace("ꯖ꯭", "¿꯭ꯖ")
        sb = sb.Replace("ꯗ꯭", "¿꯭ꯗ")
        sb = sb.Replace("ꯘ꯭", "¿꯭ꯘ")
        sb = sb.Replace("ꯙ꯭", "¿꯭ꯙ")
        sb = sb.Replace("ꯚ꯭", "¿꯭ꯚ")
        sb = sb.Replace("ꯛ꯭", "¿꯭ꯛ")
        sb = sb.Replace("ꯜ꯭", "¿꯭ꯜ")
        sb = sb.Replace("ꯝ꯭", "¿꯭ꯝ")
        sb = sb.Replace("ꯞ꯭", "¿꯭ꯞ")
        sb = sb.Replace("ꯟ꯭", "¿꯭ꯟ")
        sb = sb.Replace("ꯠ꯭", "¿꯭ꯠ")
        sb = sb.Replace("ꯡ꯭", "¿꯭ꯡ")

        sb = sb.Replace("ꫠ꯭", "¿꯭ꫠ")
        sb = sb.Replace("ꫠ꯭", "¿꯭ꫠ")
        sb = sb.Replace("ꫠ꯭", "¿꯭ꫠ")
        sb = sb.Replace("ꫠ꯭", "¿꯭ꫠ")
        sb = sb.Replace("ꫠ꯭", "¿꯭ꫠ")
        sb = sb.Replace("ꫠ꯭", "¿꯭ꫠ")
        sb = sb.Replace("ꫠ꯭", "¿꯭ꫠ")
        sb = sb.Replace("ꫠ꯭", "¿꯭ꫠ")
        sb = sb.Replace("ꫠ꯭", "¿꯭ꫠ")
        sb = sb.Replace("ꫠ꯭", "¿꯭ꫠ")
        sb = sb.Replace("ꫠ꯭", "¿꯭ꫠ") 'this handles the e-pollava (dependent e vowel) case
        ' This rule removes the guard markers from the step above before ꫶ and apun iyek become
        ' markers themselves, so from here on every "¿" stands for a vowel to drop. Any "¿"
        ' present in the input is removed here as well.
        sb = sb.Replace("¿", "")    'This is addressing the "else" case in the e-pollava case.  
        ' ꫶ turns into the marker, so the consonant in front of it loses its "ə" during cleanup.
        sb = sb.Replace("꫶", "¿")   'yeah, we know the "else" case should come first.  but we arent using conditionals to prevent accidental substitutions.  We can split substituions into a degenerate case and a maximal case, but this wont fix the e-pollava visual seeming change in phonetic sequence, because we made the decision to map them to the same phonetic addressing of e-pollala

        sb = sb.Replace("꯭", "¿")

        sb = sb.Replace("ꯀ", "kə")
        sb = sb.Replace("ꯁ", "sə")
        sb = sb.Replace("ꯂ", "lə")
        sb = sb.Replace("ꯃ", "mə")
        sb = sb.Replace("ꯄ", "pə")
        sb = sb.Replace("ꯅ", "nə")
        sb = sb.Replace("ꯆ", "cə")
        sb = sb.Replace("ꯇ", "tə")
        sb = sb.Replace("ꯈ", "kʰə")
        sb = sb.Replace("ꯉ", "ŋə")
        sb = sb.Replace("ꯊ", "tʰə")
        sb = sb.Replace("ꯋ", "wə")
        sb = sb.Replace("ꯌ", "jə")
        sb = sb.Replace("ꯍ", "hə")
        sb = sb.Replace("ꯎ", "u")
        sb = sb.Replace("ꯏ", "i")
        sb = sb.Replace("ꯐ", "pʰə")
        sb = sb.Replace("ꯑ", "ə")
        sb = sb.Replace("ꯒ", "gə")
        sb = sb.Replace("ꯓ", "zʰə")
        sb = sb.Replace("ꯔ", "rə")
        sb = sb.Replace("ꯕ", "bə")
        sb = sb.Replace("ꯖ", "zə")
        sb = sb.Replace("ꯗ", "də")
        sb = sb.Replace("ꯘ", "gʰə")
        sb = sb.Replace("ꯙ", "dʰə")
        sb = sb.Replace("ꯚ", "bʰə")
        ' The final letters map to consonants without "ə", so no marker is needed after them.
        sb = sb.Replace("ꯛ", "k")
        sb = sb.Replace("ꯜ", "l")
        sb = sb.Replace("ꯝ", "m")
        sb = sb.Replace("ꯞ", "p")
        sb = sb.Replace("ꯟ", "n")
        sb = sb.Replace("ꯠ", "t")
        sb = sb.Replace("ꯡ", "ŋ")
        sb = sb.Replace("ꯢ", "i")
        ' Vowel signs carry the marker so that the consonant before them loses its "ə": "ꯀꯤ" →
        ' "kə¿i" → "ki".
        sb = sb.Replace("ꯣ", "¿o")
        sb = sb.Replace("ꯤ", "¿i")
        sb = sb.Replace("ꯥ", "¿a")
        sb = sb.Replace("ꯦ", "¿e")
        sb = sb.Replace("ꯧ", "¿əu")
        sb = sb.Replace("ꯨ", "¿u")
        sb = sb.Replace("ꯩ", "¿əi")
        sb = sb.Replace("ꯪ", "¿ŋ")
        sb = sb.Replace("꯫", "꯫")
        sb = sb.Replace("꯰", "0")
        sb = sb.Replace("꯱", "1")
        sb = sb.Replace("꯲", "2")
        sb = sb.Replace("꯳", "3")
        sb = sb.Replace("꯴", "4")
        sb = sb.Replace("꯵", "5")
        sb = sb.Replace("꯶", "6")
        sb = sb.Replace("꯷", "7")
        sb = sb.Replace("꯸", "8")
        sb = sb.Replace("꯹", "9")

        sb = sb.Replace("ꫠ", "eː")
        sb = sb.Replace("ꫡ", "oː")
        sb = sb.Replace("ꫢ", "ʧə")
        sb = sb.Replace("ꫣ", "ɲə")
        sb = sb.Replace("ꫤ", "ʈə")
        sb = sb.Replace("ꫥ", "ʈʰə")
        sb = sb.Replace("ꫦ", "ɖə")
        sb = sb.Replace("ꫧ", "ɖʱə")
        sb = sb.Replace("ꫨ", "ɳə")
        sb = sb.Replace("ꫩ", "ɕə")
        sb = sb.Replace("ꫪ", "ʂə")


        sb = sb.Replace("ꫫ", "¿iː")
        sb = sb.Replace("ꫬ", "¿uː")
        sb = sb.Replace("ꫭ", "¿əi")
        sb = sb.Replace("ꫮ", "¿əu")
        sb = sb.Replace("ꫯ", "¿əːu")
        sb = sb.Replace("꫰", "꫰")
        sb = sb.Replace("꫱", "꫱")
        sb = sb.Replace("ꫲ", "ꫲ")
        sb = sb.Replace("ꫳ", "ꫳ")
        sb = sb.Replace("ꫴ", "ꫴ")
        sb = sb.Replace("ꫵ", "əh")

        'cleanup step starts here
        sb = sb.Replace("ə¿", "")
        ' After this rule no marker remains in the output.
        sb = sb.Replace("¿", "")

        TargetManipuriHandler = sb.ToString
    End Function

    ''' <summary>
    ''' Consonants come out with "ɔ", and vowel signs, the virama, candrabindu, anusvara and visarga
    ''' are prefixed with the marker before the letters are mapped.
    ''' </summary>
    Private Function TargetOdiaHandler(ByVal sb As System.Text.StringBuilder) As String
        'it is sanskritised script, with voicing guidelines removed

        sb = sb.Replace("୍", "¿")
        sb = sb.Replace("ା", "¿aː")
        sb = sb.Replace("ି", "¿i")
        sb = sb.Replace("ୀ", "¿iː")
        sb = sb.Replace("ୁ", "¿u")
        sb = sb.Replace("ୂ", "¿uː")  'Handling order - dependent vowels are layered in three distinct code positions (prefix, suffix and umlaut), needing a sequence to handle this oddity.  Umlaut handling appears to come last.  This dependent vowel handled in this sequence
        sb = sb.Replace("ୃ", "¿ru")
        sb = sb.Replace("େ", "¿e")
        sb = sb.Replace("ୈ", "¿ai")
        sb = sb.Replace("ୋ", "¿o")
        sb = sb.Replace("ୌ", "¿au")
        sb = sb.Replace("ଁ", "¿ɔ̃̃")

        sb = sb.Replace("ଂ", "¿ɔŋ")
        sb = sb.Replace("ଃ", "¿ɔh")

        sb = sb.Replace("ଅ", "a")
        ' The trailing space in this and several other replacements is written into the output.
        sb = sb.Replace("ଆ", "aː ")
        sb = sb.Replace("ଇ", "i")
        sb = sb.Replace("ଈ", "iː ")
        sb = sb.Replace("ଉ", "u")
        sb = sb.Replace("ଊ", "uː")
        sb = sb.Replace("ଋ", "ru")
        sb = sb.Replace("ଏ", "eː ") 'space needed for analytic script
        sb = sb.Replace("ଐ", "ɔi") 'handle the eye sandhi
        sb = sb.Replace("ଓ", "ɔ ")
        sb = sb.Replace("ଔ", "ɔu")
        sb = sb.Replace("କ", "kɔ")
        sb = sb.Replace("ଖ", "kʰɔ ")
        sb = sb.Replace("ଗ", "gɔ")
        sb = sb.Replace("ଘ", "gʰɔ")
        sb = sb.Replace("ଙ", "ŋɔ")
        sb = sb.Replace("ଚ", "ʧɔ")
        sb = sb.Replace("ଛ", "ʧʰɔ")
        sb = sb.Replace("ଜ", "ʤɔ")
        sb = sb.Replace("ଝ", "ʤʰɔ")
        sb = sb.Replace("ଞ", "ɲɔ")
        sb = sb.Replace("ଟ", "ʈɔ")
        sb = sb.Replace("ଠ", "ʈʰɔ")
        sb = sb.Replace("ଡ", "ɖɔ")
        sb = sb.Replace("ଢ", "ɖʰɔ")
        sb = sb.Replace("ଣ", "ɳɔ")
        sb = sb.Replace("ତ", "tɔ")
        sb = sb.Replace("ଥ", "tʰɔ")
        sb = sb.Replace("ଦ", "dɔ")
        sb = sb.Replace("ଧ", "dʰɔ")
        sb = sb.Replace("ନ", "nɔ")
        sb = sb.Replace("ପ", "pɔ")
        sb = sb.Replace("ଫ", "pʰɔ")
        sb = sb.Replace("ବ", "bɔ")
        sb = sb.Replace("ଭ", "bʰɔ")
        sb = sb.Replace("ମ", "mɔ")
        sb = sb.Replace("ଯ", "jɔ")
        sb = sb.Replace("ର", "rɔ")
        sb = sb.Replace("ଳ", "ɭɔ")
        sb = sb.Replace("ଲ", "lɔ")
        sb = sb.Replace("ୱ", "wɔ")
        sb = sb.Replace("ଶ", "ɕɔ")
        sb = sb.Replace("ଷ", "ʂɔ")
        sb = sb.Replace("ସ", "sɔ")
        sb = sb.Replace("ହ", "hɔ")
        sb = sb.Replace("ୟ", "ɻɔ")
        sb = sb.Replace("।", ".")
        sb = sb.Replace("॥", "..")
        sb = sb.Replace("୦", "0")
        sb = sb.Replace("୧", "1")
        sb = sb.Replace("୨", "2")
        sb = sb.Replace("୩", "3")
        sb = sb.Replace("୪", "4")
        sb = sb.Replace("୫", "5")
        sb = sb.Replace("୬", "6")
        sb = sb.Replace("୭", "7")
        sb = sb.Replace("୮", "8")
        sb = sb.Replace("୯", "9")
        sb = sb.Replace("ɔ¿", "")

        TargetOdiaHandler = sb.ToString

    End Function


    ''' <summary>
    ''' Same marker scheme, with the "ə¿" cleanup at the end. Addak gemination, nasal signs and
    ''' word-initial voiced aspirates each need their own step ahead of the plain consonant rules.
    ''' </summary>
    Private Function TargetPunjabiHandler(ByVal sb As System.Text.StringBuilder) As String
        ' This function handles the phonetics when the destination language is Punjabi
        ' Before this, zero width joiner (ZWJ) [characters  8205 or 8204] insertion has taken place to split up any existing triconsonantal units

        ' Handling order - dependent vowels are often layered in three distinct code positions (prefix, suffix and umlaut), needing a sequence to handle this oddity.  Umlaut handling appears to come last.
        ' This dependent vowel is handled in this sequence
        sb = sb.Replace("ਾ", "¿a")
        sb = sb.Replace("ਿ", "¿ɪ")
        sb = sb.Replace("ੀ", "¿i")
        sb = sb.Replace("ੁ", "¿ʊ")
        sb = sb.Replace("ੂ", "¿u")
        sb = sb.Replace("ੇ", "¿e")
        sb = sb.Replace("ੈ", "¿ɛ")
        sb = sb.Replace("ੋ", "¿o")
        sb = sb.Replace("ੌ", "¿ɔ")
        ' Tippi and bindi both become marker, space and tilde. The rule before the cleanup later
        ' strips the marker but keeps the consonant's vowel.
        sb = sb.Replace("ੰ", "¿ ͂")
        sb = sb.Replace("ਂ", "¿ ͂")

        ' this is a list of clusters with conjuncts, where the conjuncts are also represented as clusters, but the glyph may actually stack
        sb = sb.Replace("ੱਲ਼", "ɭɭə")
        sb = sb.Replace("ੱਸ਼", "ʃʃə")
        sb = sb.Replace("ੱਫ਼", "ffə")
        sb = sb.Replace("ੱਜ਼", "zzə")
        sb = sb.Replace("ੱਗ਼", "ɤɤə")
        sb = sb.Replace("ੱਖ਼", "xxə")
        sb = sb.Replace("ੱਕ", "kkə")
        sb = sb.Replace("ੱਖ", "kʰkʰə")
        sb = sb.Replace("ੱਗ", "ɡɡə")
        sb = sb.Replace("ੱਙ", "ŋŋə")
        sb = sb.Replace("ੱਚ", "ccə")
        sb = sb.Replace("ੱਛ", "cʰcʰə")
        sb = sb.Replace("ੱਜ", "ɟɟə")
        sb = sb.Replace("ੱਞ", "ɲɲǝ")
        sb = sb.Replace("ੱਟ", "ʈʈə")
        sb = sb.Replace("ੱਠ", "ʈʰʈʰə")
        sb = sb.Replace("ੱਡ", "ɖɖə")
        sb = sb.Replace("ੱਣ", "ɳɳə")
        sb = sb.Replace("ੱਤ", "t̪t̪ə")
        sb = sb.Replace("ੱਥ", "t̪ʰt̪ʰə")
        sb = sb.Replace("ੱਦ", "d̪d̪ə")
        sb = sb.Replace("ੱਨ", "nnə")
        sb = sb.Replace("ੱਪ", "ppə")
        sb = sb.Replace("ੱਫ", "pʰpʰə")
        sb = sb.Replace("ੱਬ", "bbə")
        sb = sb.Replace("ੱਮ", "mmə")
        sb = sb.Replace("ੱਯ", "jjə")
        sb = sb.Replace("ੱਰ", "rrə")

        sb = sb.Replace("ੱਲ", "llə")
        sb = sb.Replace("ੱਵ", "ʋʋə")
        sb = sb.Replace("ੱੜ", "ɽɽə")
        sb = sb.Replace("ੱਸ", "ssə")
        sb = sb.Replace("ੱਹ", "ɦɦə")

        sb = sb.Replace("ਲ਼", "ɭə")
        sb = sb.Replace("ਸ਼", "ʃə")
        sb = sb.Replace("ਫ਼", "fə")
        sb = sb.Replace("ਜ਼", "zə")
        sb = sb.Replace("ਗ਼", "ɤə")
        sb = sb.Replace("ਖ਼", "xə")

        sb = sb.Replace("ਅ", "ə")
        sb = sb.Replace("ਆ", "ɑ")
        sb = sb.Replace("ਇ", "ɪ")
        sb = sb.Replace("ਈ", "i")
        sb = sb.Replace("ਊ", "u")
        sb = sb.Replace("ਉ", "ʊ")
        sb = sb.Replace("ਏ", "e")
        sb = sb.Replace("ਐ", "ɛ")
        sb = sb.Replace("ਔ", "ɔ")
        sb = sb.Replace("ਓ", "o")
        sb = sb.Replace("ਕ", "kə")
        sb = sb.Replace("ਖ", "kʰə")
        sb = sb.Replace("ਗ", "ɡə")
        sb = sb.Replace("ਙ", "ŋə")
        sb = sb.Replace("ਚ", "cə")
        sb = sb.Replace("ਛ", "cʰə")
        sb = sb.Replace("ਜ", "ɟə")
        sb = sb.Replace("ਞ", "ɲǝ")
        sb = sb.Replace("ਟ", "ʈə")
        sb = sb.Replace("ਠ", "ʈʰə")
        sb = sb.Replace("ਡ", "ɖə")
        sb = sb.Replace("ਣ", "ɳə")
        sb = sb.Replace("ਤ", "t̪ə")
        sb = sb.Replace("ਥ", "t̪ʰə")
        sb = sb.Replace("ਦ", "d̪ə")
        sb = sb.Replace("ਨ", "nə")
        sb = sb.Replace("ਪ", "pə")
        sb = sb.Replace("ਫ", "pʰə")
        sb = sb.Replace("ਬ", "bə")
        sb = sb.Replace("ਮ", "mə")
        sb = sb.Replace("ਯ", "jə")
        sb = sb.Replace("ਰ", "rə")
        sb = sb.Replace("ਲ", "lə")
        sb = sb.Replace("ਵ", "ʋə")
        sb = sb.Replace("ੜ", "ɽə")
        sb = sb.Replace("ਸ", "sə")
        sb = sb.Replace("ਹ", "ɦə")

        sb = sb.Replace("।", ".") 'full stop khadi (single pada)
        sb = sb.Replace("॥", "..") 'full stop double khadi(double pada)

        sb = sb.Replace("੦", "0")
        sb = sb.Replace("੧", "1")
        sb = sb.Replace("੨", "2")
        sb = sb.Replace("੩", "3")
        sb = sb.Replace("੪", "4")
        sb = sb.Replace("੫", "5")
        sb = sb.Replace("੬", "6")
        sb = sb.Replace("੭", "7")
        sb = sb.Replace("੮", "8")
        sb = sb.Replace("੯", "9")

        ' A voiced aspirate after a space becomes a voiceless stop, while elsewhere it takes the
        ' voiced sound given below, so these rules must run first. Only a space counts as a word
        ' start, so such a letter at the very start of the text gets the second form: " ਘ" → "
        ' kə", but "ਘ" → "ɡə".
        sb = sb.Replace(" ਘ", " kə")
        sb = sb.Replace(" ਝ", " cə")
        sb = sb.Replace(" ਢ", " ʈə")
        sb = sb.Replace(" ਧ", " t̪ə")
        sb = sb.Replace(" ਭ", " pə")

        sb = sb.Replace("ਘ", "ɡə")
        sb = sb.Replace("ਝ", "ɟə")
        sb = sb.Replace("ਢ", "ɖə")
        sb = sb.Replace("ਧ", "d̪ə")
        sb = sb.Replace("ਭ", "bə")

        ' This rule must run before the schwa cleanup: "ਕੰ" → "ਕ¿ ͂" → "kə¿ ͂" → "kə ͂". If the
        ' cleanup ran first, the result would be "k ͂".
        sb = sb.Replace("¿ ͂", " ͂") ' this is anusvara dealing mechanism.  It is a bit iffy.  need to get rid of leading space in letter mapping
        sb = sb.Replace("ə¿", "")

        TargetPunjabiHandler = sb.ToString

    End Function


    ''' <summary>
    ''' Tamil uses no marker. Every consonant is written with "a", the pulli is deleted outright,
    ''' and vowel signs are replaced where they stand.
    ''' </summary>
    Private Function TargetTamilHandler(ByVal sb As System.Text.StringBuilder) As String
        ' Replace Tamil characters in sb by given Roman characters.
        sb = sb.Replace("அ", "a")        : sb = sb.Replace("ஆ", "aː")
        sb = sb.Replace("இ", "i")        : sb = sb.Replace("ஈ", "iː")
        sb = sb.Replace("உ", "u")        : sb = sb.Replace("ஊ", "uː")
        sb = sb.Replace("எ", "e")        : sb = sb.Replace("ஏ", "eː")
        sb = sb.Replace("ஐ", "ai")
        sb = sb.Replace("ஒ", "o")        : sb = sb.Replace("ஓ", "oː")
        sb = sb.Replace("ஔ", "au")
        sb = sb.Replace("க", "ka")       : sb = sb.Replace("ங", "ŋa")
        sb = sb.Replace("ச", "ca")        : sb = sb.Replace("ஜ", "ʤa")
        sb = sb.Replace("ஞ", "ɲa")
        sb = sb.Replace("ட", "ʈa")        : sb = sb.Replace("ண", "ɳa")
        sb = sb.Replace("த", "ta")        : sb = sb.Replace("ந", "n̪a")
        sb = sb.Replace("ன", "na")
        sb = sb.Replace("ப", "pa")       : sb = sb.Replace("ம", "ma")
        sb = sb.Replace("ய", "ja")       : sb = sb.Replace("ர", "ɾa")
        sb = sb.Replace("ல", "la")       : sb = sb.Replace("வ", "ʋa")
        sb = sb.Replace("ழ", "ɻa")       : sb = sb.Replace("ற", "ra")
        sb = sb.Replace("ள", "ɭa")
        sb = sb.Replace("ஷ", "ʂa")        : sb = sb.Replace("ஸ", "sa")        : sb = sb.Replace("ஹ", "ha")
        'pulli handling comes before vowel handling to prevent sb such as "ta pulli aa kara" which results in the earlier order "taa pulli"
        sb = sb.Replace("்", "")
        sb = sb.Replace("ா", "aː")
        sb = sb.Replace("ி", "i")        : sb = sb.Replace("ீ", "iː")
        sb = sb.Replace("ு", "u")        : sb = sb.Replace("ூ", "uː")
        sb = sb.Replace("ெ", "ɛ")        : sb = sb.Replace("ே", "eː")
        sb = sb.Replace("ை", "ai")
        sb = sb.Replace("ொ", "o")        : sb = sb.Replace("ோ", "oː")
        sb = sb.Replace("ௌ", "au")
        sb = sb.Replace("ௗ", "La")
        sb = sb.Replace("ஂ", "M")        : sb = sb.Replace("ஃ", "H")
        sb = sb.Replace("௦", "0")
        sb = sb.Replace("௧", "1")        : sb = sb.Replace("௨", "2")        : sb = sb.Replace("௩", "3")        : sb = sb.Replace("௪", "4")
        sb = sb.Replace("௫", "5")        : sb = sb.Replace("௬", "6")        : sb = sb.Replace("௭", "7")        : sb = sb.Replace("௮", "8")
        sb = sb.Replace("௯", "9")        : sb = sb.Replace("௰", "10")        : sb = sb.Replace("௱", "100")        : sb = sb.Replace("௲", "1000")
        TargetTamilHandler = sb.ToString()
    End Function


    ''' <summary>
    ''' Mirrors the Kannada rules: the nukta moves next to its consonant, the virama and vowel signs
    ''' become markers, anusvara clusters and nukta consonants come before plain consonants, and
    ''' "a¿" is removed last.
    ''' </summary>
    Private Function TargetTeluguHandler(ByVal sb As System.Text.StringBuilder) As String

        sb = sb.Replace("౷", "౷")  'Aadhaaram - conversion to iTrans in the MDRN unicode font
        sb = sb.Replace("౿", "౿") 'Aadhaaram - conversion to iTrans in the MDRN unicode font
        ' The second anusvara form is folded into ం so that the anusvara cluster rules below cover
        ' both.
        sb = sb.Replace("ఄ", "ం")    'there are two different characters which we are mapping to the same roman
        ' The nukta is moved ahead of candrabindu and vowel signs so that the consonant plus nukta
        ' rules below can match: "కా఼" → "క఼ా" → "క఼¿aː" → "xa¿aː" → "xaː".
        sb = sb.Replace("ఁ఼", "఼ఁ")


        sb = sb.Replace("఼్", "఼్")  'split hack needed because of an issue in iscii mapping - a single ISCII char which is not a native unicode char. 


        sb = sb.Replace("ా఼", "఼ా")
        sb = sb.Replace("ి఼", "఼ి")


        sb = sb.Replace("ీ఼", "఼ీ")
        sb = sb.Replace("ు఼", "఼ు")
        sb = sb.Replace("ూ఼", "఼ూ")
        sb = sb.Replace("ృ఼", "఼ృ")
        sb = sb.Replace("ౄ఼", "఼ౄ")
        sb = sb.Replace("ౢ఼", "఼ౢ")
        sb = sb.Replace("ౣ఼", "఼ౣ")


        sb = sb.Replace("ె఼", "఼ె")
        sb = sb.Replace("ే఼", "఼ే")
        sb = sb.Replace("ై఼", "఼ై") 'there are two different characters which we are mapping to the same roman
        sb = sb.Replace("ొ఼", "఼ొ")
        sb = sb.Replace("ో఼", "఼ో") 'there are two different characters which we are mapping to the same roman
        sb = sb.Replace("ౌ఼", "఼ౌ")


        sb = sb.Replace("ఀ", "͂")
        sb = sb.Replace("ఁ", "͂")
        ' The virama becomes the bare marker, so "క్" ends as "k" after the final cleanup.
        sb = sb.Replace("్", "¿")


        sb = sb.Replace("ా", "¿aː")
        sb = sb.Replace("ి", "¿i")
        sb = sb.Replace("ీ", "¿iː")
        sb = sb.Replace("ు", "¿u")
        sb = sb.Replace("ూ", "¿uː")
        sb = sb.Replace("ృ", "¿rɨa")
        sb = sb.Replace("ౄ", "¿rɨaː")
        sb = sb.Replace("ౢ", "¿lɨ̆a")
        sb = sb.Replace("ౣ", "¿lɨː")


        sb = sb.Replace("ె", "¿e")
        sb = sb.Replace("ే", "¿eː")
        sb = sb.Replace("ై", "¿ai")  'there are two different characters which we are mapping to the same roman
        sb = sb.Replace("ొ", "¿o")
        sb = sb.Replace("ో", "¿oː")  'there are two different characters which we are mapping to the same roman
        sb = sb.Replace("ౌ", "¿au")


        sb = sb.Replace("ౕ", "¿ː")  'this is not an svara embellisher.  It is anunasika marking in Vedic Telugu
        sb = sb.Replace("ౖ", "¿aːi")


        ' Anusvara before a nukta consonant must be matched before the plain anusvara clusters, or
        ' "ంక఼" would give ŋka instead of ŋxa.
        sb = sb.Replace("ంక఼", "ŋxa")
        sb = sb.Replace("ంఖ఼", "ŋxa")
        sb = sb.Replace("ంగ఼", "ŋɣa")
        sb = sb.Replace("ంఘ఼", "ŋɣa")
        sb = sb.Replace("ంజ఼", "ɲza")
        sb = sb.Replace("ంఝ఼", "ɲza")
        sb = sb.Replace("ంఫ఼", "mfa")

        ' Anusvara before a stop becomes the nasal of that stop's place, and the stop is mapped in
        ' the same step: "ంక" → "ŋka". These rules must run before the plain consonant rules.
        sb = sb.Replace("ంక", "ŋka")
        sb = sb.Replace("ంఖ", "ŋkʰa")
        sb = sb.Replace("ంగ", "ŋga")
        sb = sb.Replace("ంఘ", "ŋgʱa")
        sb = sb.Replace("ంఙ", "ŋŋa")
        sb = sb.Replace("ంచ", "ɲʧa")
        sb = sb.Replace("ంఛ", "ɲʧʰa")
        sb = sb.Replace("ంజ", "ɲʤa")
        sb = sb.Replace("ంఝ", "ɲʤʱa")
        sb = sb.Replace("ంఞ", "ɲɲa")

        sb = sb.Replace("ంట", "ɳʈa")
        sb = sb.Replace("ంఠ", "ɳʈʰa")
        sb = sb.Replace("ండ", "ɳɖa")
        sb = sb.Replace("ంఢ", "ɳɖʱa")
        sb = sb.Replace("ంణ", "ɳɳa")

        sb = sb.Replace("ంత", "nta")
        sb = sb.Replace("ంథ", "ntʰa")
        sb = sb.Replace("ంద", "nda")
        sb = sb.Replace("ంధ", "ndʱa")
        sb = sb.Replace("ంన", "nna")

        sb = sb.Replace("ంప", "mpa")
        sb = sb.Replace("ంఫ", "mpʰa")
        sb = sb.Replace("ంబ", "mba")
        sb = sb.Replace("ంభ", "mbʱa")
        sb = sb.Replace("ంమ", "mma")

        sb = sb.Replace("ం", "m")

        sb = sb.Replace("ః", "ah")

        sb = sb.Replace("అ", "a")
        sb = sb.Replace("ఆ", "aː")
        sb = sb.Replace("ఇ", "i")
        sb = sb.Replace("ఈ", "iː")
        sb = sb.Replace("ఉ", "u")
        sb = sb.Replace("ఊ", "uː")
        sb = sb.Replace("ఋ", "rɨ")
        sb = sb.Replace("ౠ", "rɨː")
        sb = sb.Replace("ఌ", "lɨ̆")
        sb = sb.Replace("ౡ", "lɨː")

        sb = sb.Replace("ఎ", "e")
        sb = sb.Replace("ఏ", "eː")
        sb = sb.Replace("ఐ", "ai")  'there are two different characters which we are mapping to the same roman
        sb = sb.Replace("ఒ", "o")
        sb = sb.Replace("ఓ", "oː")  'there are two different characters which we are mapping to the same roman
        sb = sb.Replace("ఔ", "au")


        ' Nukta consonants must come before the plain consonants, or the consonant is mapped first
        ' and the nukta is lost to the catch-all below.
        sb = sb.Replace("క఼", "xa")  'the ός is being marked after the character, instead of before the immediately preceding character
        sb = sb.Replace("ఖ఼", "xa")
        sb = sb.Replace("గ఼", "ɣa")
        sb = sb.Replace("ఘ఼", "ɣa")
        sb = sb.Replace("జ఼", "za")   'there are two different characters which we are mapping to the same roman
        sb = sb.Replace("ఝ఼", "za")  'there are two different characters which we are mapping to the same roman
        sb = sb.Replace("ఫ఼", "fa")
        ' The catch-all has to follow the nukta consonant rules above.
        sb = sb.Replace("఼", "")    'done as a catchall.  But this is an interesting one.  I haven't seen an instance of Sanskrit where the nukta is introduced.

        sb = sb.Replace("క", "ka")
        sb = sb.Replace("ఖ", "kʰa")
        sb = sb.Replace("గ", "ga")
        sb = sb.Replace("ఘ", "gʱa")
        sb = sb.Replace("ఙ", "ŋa")
        sb = sb.Replace("చ", "ʧa")
        sb = sb.Replace("ఛ", "ʧʰa")
        sb = sb.Replace("జ", "ʤa")
        sb = sb.Replace("ఝ", "ʤʱa")
        sb = sb.Replace("ఞ", "ɲa")
        sb = sb.Replace("ట", "ʈa")
        sb = sb.Replace("ఠ", "ʈʰa")
        sb = sb.Replace("డ", "ɖa")  'there are three different characters which we are mapping to the same roman
        sb = sb.Replace("ఢ", "ɖʱa") 'there are two different characters which we are mapping to the same roman
        sb = sb.Replace("ణ", "ɳa")
        sb = sb.Replace("త", "ta")
        sb = sb.Replace("థ", "tʰa")
        sb = sb.Replace("ద", "da")
        sb = sb.Replace("ౚ", "da") 'there are two different characters which we are mapping to the same roman
        sb = sb.Replace("ధ", "dʱa")
        sb = sb.Replace("న", "na")
        sb = sb.Replace("ౝ", "n")  'considering this a pollu..avagraham
        sb = sb.Replace("ప", "pa")
        sb = sb.Replace("ఫ", "pʰa")
        sb = sb.Replace("బ", "ba")
        sb = sb.Replace("భ", "bʱa")
        sb = sb.Replace("మ", "ma")
        sb = sb.Replace("య", "ja")
        sb = sb.Replace("ర", "ɾa")
        sb = sb.Replace("ఱ", "ra")
        sb = sb.Replace("ల", "la")
        sb = sb.Replace("ళ", "ɭa")
        sb = sb.Replace("ఴ", "ɻa")
        sb = sb.Replace("వ", "ʋa")
        sb = sb.Replace("శ", "ʃa")
        sb = sb.Replace("ష", "ʂa")
        sb = sb.Replace("స", "sa")
        sb = sb.Replace("హ", "ha")
        sb = sb.Replace("ౘ", "t͡sa")
        sb = sb.Replace("ౙ", "d͡za")

        sb = sb.Replace("౦", "0")
        sb = sb.Replace("౧", "1")
        sb = sb.Replace("౨", "2")
        sb = sb.Replace("౩", "3")
        sb = sb.Replace("౪", "4")
        sb = sb.Replace("౫", "5")
        sb = sb.Replace("౬", "6")
        sb = sb.Replace("౭", "7")
        sb = sb.Replace("౮", "8")
        sb = sb.Replace("౯", "9")


        sb = sb.Replace("౸", "⁰/₄")
        sb = sb.Replace("౹", "¹/₄")
        sb = sb.Replace("౺", "²/₄")
        sb = sb.Replace("౻", "⁰/₄")

        sb = sb.Replace("౼", "¹/₁₆")
        sb = sb.Replace("౽", "²/₁₆")
        sb = sb.Replace("౾", "³/₁₆")


        sb = sb.Replace("ఽ", "")   'There is no character equivalent for avagraha in te.  So ignore the character.

        ' This rule must stay last. It drops the "a" of any consonant followed by a vowel sign or
        ' virama marker.
        sb = sb.Replace("a¿", "")

        TargetTeluguHandler = sb.ToString
    End Function


    ''' <summary>
    ''' Letters map to bare consonants with no inherent vowel and no marker step. A short vowel
    ''' appears only where its diacritic is written, so unpointed text comes out as consonants
    ''' alone.
    ''' </summary>
    Private Function TargetUrduHandler(ByVal sb As System.Text.StringBuilder) As String
        'This function handles the Perso-Arabic script in use in Urdu
        'The base unit here are syllable cluster.

        sb = sb.Replace("بھ", "bʰ")
        sb = sb.Replace("تھ", "t̪ʰ")
        sb = sb.Replace("پھ", "pʰ")  'fa-ha ligature is clearly yet another instance ("p"-hey and "p"-ji are ligatured together)
        sb = sb.Replace("ٹھ", "ʈʰ")  ' ta-ha ligated 

        sb = sb.Replace("جھ", "ɟʰ")
        sb = sb.Replace("چھ", "cʰ")
        sb = sb.Replace("کھ", "kʰ")  'kha ligated
        sb = sb.Replace("گھ", "gʰ")
        sb = sb.Replace("ڑھ", "ɽʰ")
        sb = sb.Replace("دھ", "d̪ʰ")
        sb = sb.Replace("ڈھ", "ɖʰ")

        'there are more complex situations here.   allah-u is marked by a pair of letters but there are different implications
        sb = sb.Replace("ای", "e")
        sb = sb.Replace("اَی", "ɛ")
        sb = sb.Replace("اِی", "i:")
        sb = sb.Replace("او", "o")
        sb = sb.Replace("َو", "ɔ")
        sb = sb.Replace("ُو", "u:")
        'This is the work around so we handle the avagraha here.
        'This code deals with the situation where the vowel needs to be explicit 
        sb = sb.Replace("آ", "ɑ")
        sb = sb.Replace("اَ", "ə")
        sb = sb.Replace("اِ", "i")
        sb = sb.Replace("اُ", "u")
        'This code deals with the situation where a preceding "a" sound is represnted ("a" is the base unit on which modifiers modify in the indic tradition)
        sb = sb.Replace("َ", "ə")
        sb = sb.Replace("ِ", "i")
        sb = sb.Replace("ُ", "u")

        'Base level consonant mapping
        sb = sb.Replace("آ", "ɑ")
        sb = sb.Replace("ا", "ə")
        sb = sb.Replace("ب", "b")
        sb = sb.Replace("پ", "p")
        sb = sb.Replace("ت", "t̪")
        sb = sb.Replace("ٹ", "ʈ")
        sb = sb.Replace("ث", "s")
        sb = sb.Replace("ج", "ɟ")
        sb = sb.Replace("ح", "h")
        sb = sb.Replace("خ", "x")
        sb = sb.Replace("د", "d̪")
        sb = sb.Replace("ذ", "z")
        sb = sb.Replace("ر", "r")
        sb = sb.Replace("ڑ", "ɽ")
        sb = sb.Replace("ز", "z")
        sb = sb.Replace("س", "s")
        sb = sb.Replace("ش", "ʃ")
        sb = sb.Replace("ص", "s")
        sb = sb.Replace("ض", "z")
        sb = sb.Replace("ط", "t̪")
        sb = sb.Replace("ظ", "z")
        sb = sb.Replace("ع", "a")   '"a" - tajweed is very unlikely to get represented in Urdu script which bothers with fields
        sb = sb.Replace("غ", "G")
        sb = sb.Replace("ف", "f")
        sb = sb.Replace("ق", "q")
        sb = sb.Replace("ک", "k")
        sb = sb.Replace("گ", "g")
        sb = sb.Replace("ل", "l")
        sb = sb.Replace("م", "m")
        sb = sb.Replace("ن", "n")
        sb = sb.Replace("و", "v")
        sb = sb.Replace("ی", "j")
        sb = sb.Replace("ں", "ŋ")   'the glyph code is different in these two challenging cases {نں}
        sb = sb.Replace("ڈ", "ɖ")
        sb = sb.Replace("ھ", "ɦ")
        sb = sb.Replace("چ", "c")
        TargetUrduHandler = sb.ToString
    End Function
End Class
