''' <summary>
''' Checks clsG2P.WelcomeG2p directly, without the window, by pairing a language name and input text
''' with the exact phoneme string it must return. Every case goes through the shared Convert helper,
''' which builds a new clsG2P for each call. The cases cover per-language conversion, an unhandled
''' language and Nothing input, sign rules for Kannada, Telugu and Malayalam, letters written with
''' two codes, the Hindi candrabindu, and Odia dandas and vowel marks.
''' </summary>
Public Class G2PRuleTests

    Private Shared Function Convert(language As String, text As String) As String
        Return New clsG2P().WelcomeG2p(language, text)
    End Function

    <Theory>
    <InlineData("Assamese", "কলা", "kɒlɒaː")>
    <InlineData("Assamese", "অসম", "ɒxɒmɒ")>
    <InlineData("Bengali", "বাংলা", "bɔɑːɔŋlɔɑː")>
    <InlineData("Gujarati", "ગુજરાતી", "gəuʤərəəːtəiː")>
    <InlineData("Hindi", "हिन्दी", "ɦind̪i׃")>
    <InlineData("Manipuri", "ꯃꯅꯤꯄꯨꯔ", "mənipurə")>
    <InlineData("Nepali", "रंग", "ɾəŋgə")>
    <InlineData("Odia", "କମଳ", "kɔmɔɭɔ")>
    <InlineData("Punjabi", "ਪੰਜਾਬ", "pə ͂ɟabə")>
    <InlineData("Tamil", "தமிழ்", "tamaiɻa")>
    <InlineData("Urdu", "اردو", "ərd̪v")>
    Public Sub ConvertsEachLanguageTheWindowDoesNotList(language As String, text As String, phonemes As String)
        ' The match must be exact, marks and spaces included; the Punjabi case, for example,
        ' expects a space before its nasal mark.
        Assert.Equal(phonemes, Convert(language, text))
    End Sub

    <Fact>
    Public Sub UnlistedLanguageGivesTextBackAndNothingGivesEmpty()
        ' A language name the converter does not handle returns the text unchanged, even when the
        ' script is one it knows.
        Assert.Equal("ಕನ್ನಡ", Convert("Sanskrit", "ಕನ್ನಡ"))
        ' A Nothing text yields an empty string rather than Nothing or an exception.
        Assert.Equal("", Convert("Kannada", Nothing))
    End Sub

    <Theory>
    <InlineData("Kannada", "ಕ್", "k")>
    <InlineData("Kannada", "ಕಾ಼", "xaː")>
    <InlineData("Kannada", "ಶಂಕರ", "ʃaŋkaɾa")>
    <InlineData("Kannada", "ಕನ್ನಡಂ ಕನ್ನಡ", "kannaɖam kannaɖa")>
    <InlineData("Kannada", "ಸಿಂಹ", "simha")>
    <InlineData("Kannada", "ಕೃಷ್ಣ", "krɨaʂɳa")>
    <InlineData("Telugu", "క్", "k")>
    <InlineData("Telugu", "కా఼", "xaː")>
    <InlineData("Telugu", "శంకర", "ʃaŋkaɾa")>
    <InlineData("Telugu", "పుస్తకం", "pustakam")>
    <InlineData("Telugu", "పుస్తకం చదువు", "pustakam ʧaduʋu")>
    <InlineData("Malayalam", "അവന്" & ChrW(&H200D), "aʋan")>
    <InlineData("Malayalam", "സംഗീതം", "samgiːt̪am")>
    <InlineData("Kannada", "ᳲಕ", "xka")>
    <InlineData("Malayalam", "ᳲപ", "ɸpa")>
    <InlineData("Telugu", "ᳲక", "xka")>
    Public Sub SignRulesOfKannadaTeluguAndMalayalam(language As String, text As String, phonemes As String)
        ' A trailing virama drops the inherent vowel (ಕ್ gives k), and a nukta turns k into x. An
        ' anusvara gives ŋ before k but m at the end of a word, and the space between words is
        ' kept. A Malayalam zero-width joiner leaves no trace, and the ᳲ sign gives x before k but
        ' ɸ before p.
        Assert.Equal(phonemes, Convert(language, text))
    End Sub

    <Theory>
    <InlineData("Urdu", "کھانا", "kʰənə")>
    <InlineData("Urdu", "اور", "or")>
    <InlineData("Urdu", "اَیسا", "ɛsə")>
    <InlineData("Bengali", "মায়া", "mɔɑːjɔɑː")>
    <InlineData("Assamese", "মায়া", "mɒaːjɒaː")>
    <InlineData("Hindi", "क़िला", "qilɑ")>
    <InlineData("Punjabi", "ਸ਼ੇਰ", "ʃerə")>
    Public Sub LettersWrittenWithTwoCodesKeepTheirOwnSound(language As String, text As String, phonemes As String)
        ' The second code changes the sound: क़ gives q rather than k, and ਸ਼ gives ʃ rather than
        ' s.
        Assert.Equal(phonemes, Convert(language, text))
    End Sub

    <Fact>
    Public Sub HindiCandrabinduAddsNoSpaceInsideTheWord()
        ' The nasal tilde sits directly on ɑ.
        Assert.Equal("cɑ͂d̪ə", Convert("Hindi", "चाँद"))
    End Sub

    <Fact>
    Public Sub OdiaDandasBecomeFullStops()
        ' A single danda becomes one full stop and a double danda becomes two, and the space after
        ' each is kept.
        Assert.Equal("kɔmɔɭɔ. kɔmɔɭɔ..", Convert("Odia", "କମଳ। କମଳ॥"))
    End Sub

    <Fact>
    Public Sub OdiaMarkerDropsTheInherentVowel()
        ' A vowel sign replaces the inherent ɔ (ki, kaː). The marker leaves a bare k, and an
        ' anusvara adds ŋ after ɔ.
        Assert.Equal("ki kaː k kɔŋ", Convert("Odia", "କି କା କ୍ କଂ"))
    End Sub
End Class
