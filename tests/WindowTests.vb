Imports System.Linq
Imports System.Reflection

' The window tests share one display, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' xUnit builds a new instance for each test, so every test gets a freshly shown form and closes it
''' in Dispose.
''' </summary>
Public Class WindowTests
    Implements IDisposable

    Private ReadOnly form As New frmG2P

    Public Sub New()
        form.Show()
        ' Processes the messages queued by Show before any test touches the controls.
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Close and then Dispose releases the window, so the next test starts from a new form.
        form.Close()
        form.Dispose()
    End Sub

    <Fact>
    Public Sub OpensWithTitleDisabledSourceAndFontNames()
        ' Both font lists must hold the installed family names in this same order.
        Dim names = FontFamily.Families.Select(Function(f) f.Name).ToArray()
        Assert.Equal("Darpaṇa: Grapheme to Phoneme", form.Text)
        Assert.False(form.txtSource.Enabled)
        Assert.NotEmpty(names)
        ' Items holds objects, so it is cast to String; Equal also compares order.
        Assert.Equal(names, form.cboFontSource.Items.Cast(Of String)())
        Assert.Equal(names, form.cboFontTarget.Items.Cast(Of String)())
    End Sub

    <Theory>
    <InlineData("Kannada", "Kannada", "ಕನ್ನಡ", "kannaɖa")>
    <InlineData("Malayalam", "Malayalam", "മലയാളം", "malajaːɭam")>
    <InlineData("Telugu", "Telugu", "తెలుగు", "telugu")>
    Public Sub ChoosingALanguageEnablesTypingAndConverts(language As String, script As String, text As String, phonemes As String)
        ' Setting SelectedItem runs the selection handler at once; the source box is enabled only
        ' after a language is chosen.
        form.cboSourceLanguage.SelectedItem = language
        Assert.True(form.txtSource.Enabled)
        Assert.Equal(script, form.lblScript.Text)
        form.txtSource.Text = text
        ' Conversion follows each text change, with no button press.
        Assert.Equal(phonemes, form.txtTarget.Text)
    End Sub

    <Fact>
    Public Sub ChoosingAnotherLanguageConvertsTypedTextAgain()
        form.cboSourceLanguage.SelectedItem = "Malayalam"
        form.txtSource.Text = "ಕನ್ನಡ"
        ' Malayalam rules leave Kannada script untouched; choosing Kannada afterwards converts the
        ' text already typed.
        Assert.Equal("ಕನ್ನಡ", form.txtTarget.Text)
        form.cboSourceLanguage.SelectedItem = "Kannada"
        Assert.Equal("kannaɖa", form.txtTarget.Text)
    End Sub

    <Fact>
    Public Sub FontListsAndSizeBoxesSetTheBoxFonts()
        ' The last entry is used, so the test needs no particular font to be installed.
        Dim last As String = CStr(form.cboFontSource.Items(form.cboFontSource.Items.Count - 1))
        form.cboFontSource.SelectedItem = last
        ' The box font takes its size from the spinner value, so 30 becomes 30.0F.
        form.nudFontSizeSource.Value = 30
        Assert.Equal(last, form.txtSource.Font.Name)
        Assert.Equal(30.0F, form.txtSource.Font.Size)
        form.nudFontSizeTarget.Value = 40
        Assert.Equal(40.0F, form.txtTarget.Font.Size)
    End Sub

    <Fact>
    Public Sub ChoosingATargetFontSetsTheTargetBoxFont()
        Dim last As String = CStr(form.cboFontTarget.Items(form.cboFontTarget.Items.Count - 1))
        form.cboFontTarget.SelectedItem = last
        Assert.Equal(last, form.txtTarget.Font.Name)
    End Sub

    <Fact>
    Public Sub ClearEmptiesBothBoxes()
        form.cboSourceLanguage.SelectedItem = "Kannada"
        form.txtSource.Text = "ಕನ್ನಡ"
        ' PerformClick runs the Click handler as a user click would.
        form.CmdClear.PerformClick()
        Assert.Equal("", form.txtSource.Text)
        Assert.Equal("", form.txtTarget.Text)
    End Sub

    <Fact>
    Public Sub EachHoverShowsTheNextTooltipTitle()
        ' OnMouseHover is protected, so reflection raises the hover without a real pointer.
        Dim hover As MethodInfo = GetType(Control).GetMethod("OnMouseHover", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim titles As New List(Of String)
        For Each ctl As Control In {form.txtSource, form.CmdClear, form.cboFontTarget, form.Label1, form.txtTarget}
            hover.Invoke(ctl, {EventArgs.Empty})
            titles.Add(form.ttp.ToolTipTitle)
        Next
        ' The titles advance with each hover, whichever control is hovered, and the fifth repeats
        ' the first.
        Assert.Equal({"ദർപണ", "ದರ್ಪಣ", "దర్పణ", "darpaṇa", "ദർപണ"}, titles)
    End Sub
End Class
