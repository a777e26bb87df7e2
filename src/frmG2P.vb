''' <summary>
''' A Windows form that converts text typed in a chosen source language through clsG2P.WelcomeG2p
''' and shows the result in a target box. Picking a language labels its script, enables the source
''' box, applies a preset font and size, and converts whatever text is already there. After that,
''' every edit of the source text runs a fresh conversion. The font combos and size spinners restyle
''' their text boxes through one shared helper, and hovering over most controls cycles the tooltip
''' title through the parts of the title string.
''' </summary>
Public Class frmG2P
    Dim title As String = "ദർപണ|ದರ್ಪಣ|దర్పణ|darpaṇa"
    ''' <summary>
    ''' The title string is split at each '|', one tooltip title per part; TTPtitleChange walks this
    ''' array using titleIndex.
    ''' </summary>
    Dim ttpTitles() As String = title.Split("|"c)
    Dim titleIndex As Int16 = 0
    Private Sub FontPropertyChange(ByVal strFont As String, ByVal fontSize As Integer, ByVal txtbox As TextBox)
        Dim fontFamilyName As String = strFont

        ' Any font name containing "Afan Koshur" is cut down to exactly that family name before
        ' the Font is built.
        If fontFamilyName.Contains("Afan Koshur") Then
            fontFamilyName = "Afan Koshur"
        End If
        ' If building the Font throws, the error is swallowed and the text box keeps its current
        ' font.
        Try
            Dim fnt As New Font(familyName:=fontFamilyName, emSize:=fontSize)
            txtbox.Font = fnt
        Catch
            'do nothing
        End Try
    End Sub

    Private Sub G2P_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fontRawList As New System.Collections.ArrayList
        Dim fontName As String
        ' The source box stays disabled until a language is picked, which is where it gets
        ' enabled.
        txtSource.Enabled = False
        fontRawList.AddRange(System.Drawing.FontFamily.Families)
        For ctr As Integer = 0 To fontRawList.Count - 1
            fontName = fontRawList(ctr).ToString
            ' FontFamily.ToString gives text such as "[FontFamily: Name=Arial]" (24 chars, "=" at
            ' 17), so the substring starts at 18 with length 24-2-17=5, giving "Arial" without the
            ' closing bracket.
            fontName = fontName.Substring(fontName.IndexOf("=") + 1, fontName.Length - 2 - fontName.IndexOf("="))
            cboFontSource.Items.Add(fontName)
            cboFontTarget.Items.Add(fontName)
        Next
        ' If "Times New Roman" is not installed, IndexOf returns -1 and the combo is left with no
        ' selection.
        cboFontSource.SelectedIndex = cboFontSource.Items.IndexOf("Times New Roman")
        cboFontTarget.SelectedIndex = cboFontTarget.Items.IndexOf("Times New Roman")

        'set fonts for text boxes
        FontPropertyChange(cboFontSource.Text, CInt(nudFontSizeSource.Value), txtSource)
        ' Setting SelectedIndex above already fires each combo's handler when the index changes.
        ' Like the call above, this one sets the target box's font when it does not.
        FontPropertyChange(cboFontTarget.Text, CInt(nudFontSizeTarget.Value), txtTarget)
        cboSourceLanguage.Focus()
    End Sub

    ''' <summary>
    ''' Each change to the source text reconverts the whole text, not just the part that changed.
    ''' </summary>
    Private Sub txtSource_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSource.TextChanged
        CallG2P()
    End Sub

    Private Sub cboSourceLanguage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSourceLanguage.SelectedIndexChanged
        Dim lang As String
        Dim g2p As clsG2P

        lang = cboSourceLanguage.Text
        ' A language not listed here leaves lblScript showing its previous text.
        Select Case lang
            Case Is = "Assamese"
                lblScript.Text = "Asameeya"
            Case Is = "Bengali"
                lblScript.Text = "Bangla"
            Case Is = "Gujarati"
                lblScript.Text = "Gujarati"
            Case Is = "Hindi"
                lblScript.Text = "Devanagari"
            Case Is = "Kannada"
                lblScript.Text = "Kannada"
            Case Is = "Malayalam"
                lblScript.Text = "Malayalam"
            Case Is = "Manipuri"
                lblScript.Text = "Meetei Mayek"
            Case Is = "Nepali"
                lblScript.Text = "Devanagari"
            Case Is = "Odia"
                lblScript.Text = "Odia"
            Case Is = "Punjabi"
                lblScript.Text = "Gurumukhi"
            Case Is = "Tamil"
                lblScript.Text = "Tamil"
            Case Is = "Telugu"
                lblScript.Text = "Telugu"
            Case Is = "Urdu"
                lblScript.Text = "Persio-Arabic"
        End Select
        txtSource.Enabled = True
        txtSource.Focus()
        ' Fonts are set before converting, so the existing source text is shown in the language's
        ' preset font when it is converted.
        AutoFontSelector(cboSourceLanguage.Text)
        g2p = New clsG2P
        ' Converting here covers text typed under an earlier language, since changing the language
        ' alone raises no TextChanged.
        txtTarget.Text = g2p.WelcomeG2p(cboSourceLanguage.Text, txtSource.Text)
    End Sub

    ''' <summary>
    ''' A new clsG2P is made for each conversion, so no converter state carries over between edits.
    ''' </summary>
    Private Sub CallG2P()
        Dim g2p As New clsG2P
        txtTarget.Text = g2p.WelcomeG2p(cboSourceLanguage.Text, txtSource.Text)
    End Sub

    Private Sub AutoFontSelector(ByVal strSourceLanguage As String)
        Select Case strSourceLanguage
            Case "Assamese"
                cboFontSource.Text = "Vrinda"
                ' The size handler reads cboFontSource.Text, so the font name has to be set before
                ' this value for the handler to use the new font.
                nudFontSizeSource.Value = 24
                txtSource.RightToLeft = Windows.Forms.RightToLeft.Inherit
            Case "Bengali"
                cboFontSource.Text = "Vrinda"
                nudFontSizeSource.Value = 24
                txtSource.RightToLeft = Windows.Forms.RightToLeft.Inherit
            Case "Hindi", "Nepali"
                cboFontSource.Text = "Mangal"
                nudFontSizeSource.Value = 24
                txtSource.RightToLeft = Windows.Forms.RightToLeft.Inherit
            Case "Gujarati"
                cboFontSource.Text = "Shruti"
                nudFontSizeSource.Value = 24
                txtSource.RightToLeft = Windows.Forms.RightToLeft.Inherit
            Case "Kannada"
                cboFontSource.Text = "Tunga"
                nudFontSizeSource.Value = 24
                txtSource.RightToLeft = Windows.Forms.RightToLeft.Inherit
            Case "Malayalam"
                cboFontSource.Text = "Kartika"
                nudFontSizeSource.Value = 24
                txtSource.RightToLeft = Windows.Forms.RightToLeft.Inherit
            Case "Manipuri"
                cboFontSource.Text = "Eeyek Unicode"
                nudFontSizeSource.Value = 24
                txtSource.RightToLeft = Windows.Forms.RightToLeft.Inherit
            Case "Odia"
                cboFontSource.Text = "Kalinga"
                nudFontSizeSource.Value = 24
                txtSource.RightToLeft = Windows.Forms.RightToLeft.Inherit
            Case "Punjabi"
                cboFontSource.Text = "Raavi"
                nudFontSizeSource.Value = 24
                txtSource.RightToLeft = Windows.Forms.RightToLeft.Inherit
            Case "Tamil"
                cboFontSource.Text = "Latha"
                nudFontSizeSource.Value = 24
                txtSource.RightToLeft = Windows.Forms.RightToLeft.Inherit
            Case "Telugu"
                cboFontSource.Text = "Gautami"
                nudFontSizeSource.Value = 24
                txtSource.RightToLeft = Windows.Forms.RightToLeft.Inherit
            Case "Urdu"
                cboFontSource.Text = "Alvi Nastaleeq"
                nudFontSizeSource.Value = 24
                ' Only Urdu switches the source box to right-to-left; every other language sets
                ' Inherit, which undoes an earlier Urdu choice.
                txtSource.RightToLeft = Windows.Forms.RightToLeft.Yes
        End Select
    End Sub

    ''' <summary>
    ''' One handler serves both the target size spinner and the target font combo, so either change
    ''' rebuilds the target font from both current values.
    ''' </summary>
    Private Sub nudFontSizeTarget_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudFontSizeTarget.ValueChanged, cboFontTarget.SelectedIndexChanged
        FontPropertyChange(cboFontTarget.Text, CInt(nudFontSizeTarget.Value), txtTarget)
    End Sub

    Private Sub cboFontSource_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFontSource.SelectedIndexChanged
        FontPropertyChange(cboFontSource.Text, CInt(nudFontSizeSource.Value), txtSource)
    End Sub

    Private Sub nudFontSizeSource_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudFontSizeSource.ValueChanged
        FontPropertyChange(cboFontSource.Text, CInt(nudFontSizeSource.Value), txtSource)
    End Sub

    Private Sub CmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClear.Click
        ' Clearing raises TextChanged, so the target is reconverted from an empty source.
        txtSource.Clear()
    End Sub

    Private Sub TTPtitleChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSource.MouseHover, _
            txtTarget.MouseHover, cboSourceLanguage.MouseHover, cboFontSource.MouseHover, cboFontTarget.MouseHover, _
            CmdClear.MouseHover, lblScript.MouseHover, Label1.MouseHover
        ttp.ToolTipTitle = ttpTitles(titleIndex)
        ' Each hover moves to the next title; after the last one the index equals Length and wraps
        ' back to 0.
        titleIndex += 1S
        If titleIndex = ttpTitles.Length Then
            titleIndex = 0
        End If
    End Sub
End Class
