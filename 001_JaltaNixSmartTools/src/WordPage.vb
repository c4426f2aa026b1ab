' A rich-text page control in which ribbon buttons and menu items edit and format the selection of
' the Content box. The same handler serves each button and its menu twin, and a timer enables the
' selection tools only while text is selected. Every text change recounts the words that pass a
' French stop-word and length filter and shows the count in L_Status. A button saves the page as
' RTF to the temp folder and opens it in Word through late-bound COM automation.
Imports System.ComponentModel
Imports System.Globalization
Imports System.Windows.Forms.PropertyGrid
Public Class WordPage
    Inherits System.Windows.Forms.UserControl
    Private _Show_Menu As Boolean = False
    <Browsable(True), _
    Category("Option"), _
    Description("(Set|Get) The Show_Menu as Boolean.")> _
    Public Property Show_Menu() As Boolean
        Get
            Return _Show_Menu
        End Get
        Set(ByVal value As Boolean)
            _Show_Menu = value
            ' The field and the menu's visibility are set together, so reading the property shows
            ' what the menu last displayed.
            Menu.Visible = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the index of the first character that is not a space, or -1 when the line is empty
    ''' or all spaces; for "  ab" it returns 2.
    ''' </summary>
    Public Function FindFirstCharPosition(ByVal Line As String) As Integer

        FindFirstCharPosition = -1

        If Line.Length > 0 Then

            For i = 0 To Line.Length - 1

                If Not Line(i) = " " Then

                    FindFirstCharPosition = i

                    Exit For

                End If

            Next

        End If

    End Function
    Public Function wordCount(ByVal str As String)
        ' Collapses double spaces once, trims, splits on single spaces and adds one to the upper
        ' bound; "le  chat noir" becomes "le chat noir", three parts, upper bound 2, result 3.
        Return UBound(Split(Trim(Replace(str, Space(2), Space(1))), " ")) + 1
    End Function
    Public Function ConverSentencesToWords(ByVal sentence As String) As List(Of String)
        Dim output As New List(Of String)

        ' Entries are compared after trimming both sides, so their surrounding spaces do not take
        ' part in the match.
        Dim Excluded As New List(Of String)
        With Excluded
            .Add(" à ")
            .Add(" après ")
            .Add(" avant ")
            .Add(" avec ")
            .Add(" chez ")
            .Add(" contre ")
            .Add(" dans ")
            .Add(" de ")
            .Add(" depuis ")
            .Add(" derrière ")
            .Add(" dès ")
            .Add(" devant ")
            .Add(" durant ")
            .Add(" en ")
            .Add(" et ")
            .Add(" par")
            .Add(" parmi ")
            .Add(" pendant ")
            .Add(" sans ")
            .Add(" selon ")
            .Add(" sous ")
            .Add(" sur ")
            .Add(" vers ")

        End With

        ' Text counted as a single word yields an empty list, so the status shows 0 until there
        ' are two words.
        If wordCount(sentence) > 1 Then
            ' With StringSplitOptions.None, adjacent separators leave empty entries; these are
            ' shorter than four characters and get dropped below. A full stop followed by no space
            ' stays on its word.
            Dim words As String() = sentence.Split(New String() {". ", ", ", " "}, StringSplitOptions.None)
            Dim wordsList = words.ToList()

            Dim wordCount = wordsList.Count

            ' "Le chat dort dans la maison." gives Le, chat, dort, dans, la, maison.; Le and la
            ' are too short, dans is excluded, leaving three words.
            For w As Integer = 0 To wordCount - 1
                Dim IsWord As Boolean = True
                For i As Integer = 0 To Excluded.Count - 1
                    ' Any word under four characters is rejected on the first pass, before it is
                    ' compared with the list.
                    If wordsList(w).Length < 4 Then
                        IsWord = False
                        Exit For
                    End If
                    If Trim(wordsList(w).ToLower) = Trim(Excluded(i).ToLower) Then
                        IsWord = False
                        Exit For
                    End If

                Next

                If IsWord Then
                    output.Add(words(w))
                End If
            Next
        End If

        Return output
    End Function
    ''' <summary>
    ''' The context menu is attached only after InitializeComponent, because Content and Btni_Option
    ''' exist only once it has run.
    ''' </summary>
    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent()
        CMB_Context.SetContextMenuEx(Content, Btni_Option)

    End Sub
    Private Sub Btn_Undo_Click(sender As Object, e As EventArgs) Handles Btn_Undo.Click
        ' The CanUndo and CanRedo checks make the buttons do nothing when there is no step to
        ' take.
        If Content.CanUndo Then
            Content.Undo()
        End If
    End Sub

    Private Sub Btn_Redo_Click(sender As Object, e As EventArgs) Handles Btn_Redo.Click
        If Content.CanRedo Then
            Content.Redo()
        End If
    End Sub

    ''' <summary>
    ''' Each clipboard handler is wired to both the ribbon button and the matching menu item, so the
    ''' two always act the same.
    ''' </summary>
    Private Sub buttonPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonPaste.Click, Btni_Paste.Click
        Content.Paste()
    End Sub

    Private Sub buttonCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonCut.Click, Btn_Cut.Click
        Content.Cut()
    End Sub

    Private Sub buttonCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonCopy.Click, Btni_Copy.Click
        Content.Copy()
    End Sub


    Private Sub buttonFontBold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonFontBold.Click, Btni_Bold.Click
        ' SelectionFont is Nothing when the selection mixes fonts, so these toggles need one font
        ' across the selection and leave a mixed one as it is.
        If IsNothing(Content.SelectionFont) Then Exit Sub
        If Content.SelectionFont.Bold Then
            ' Clearing only the bold bit keeps the other styles: Bold plus Italic is 3, 3 And Not
            ' 1 is 2, which leaves Italic.
            Content.SelectionFont = New Font(Content.SelectionFont, Content.SelectionFont.Style And (Not (Content.SelectionFont.Style And FontStyle.Bold)))
        Else
            Content.SelectionFont = New Font(Content.SelectionFont, Content.SelectionFont.Style Or FontStyle.Bold)
        End If

    End Sub


    Private Sub buttonFontItalic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonFontItalic.Click, Btni_Italic.Click
        If IsNothing(Content.SelectionFont) Then Exit Sub
        If Content.SelectionFont.Italic Then
            Content.SelectionFont = New Font(Content.SelectionFont, Content.SelectionFont.Style And (Not (Content.SelectionFont.Style And FontStyle.Italic)))
        Else
            Content.SelectionFont = New Font(Content.SelectionFont, Content.SelectionFont.Style Or FontStyle.Italic)
        End If
    End Sub


    Private Sub buttonFontUnderline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonFontUnderline.Click
        If IsNothing(Content.SelectionFont) Then Exit Sub
        If Content.SelectionFont.Underline Then
            Content.SelectionFont = New Font(Content.SelectionFont, Content.SelectionFont.Style And (Not (Content.SelectionFont.Style And FontStyle.Underline)))
        Else
            Content.SelectionFont = New Font(Content.SelectionFont, Content.SelectionFont.Style Or FontStyle.Underline)
        End If

    End Sub


    Private Sub buttonFontStrike_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonFontStrike.Click, Btni_Strikeout.Click
        If IsNothing(Content.SelectionFont) Then Exit Sub
        If Content.SelectionFont.Strikeout Then
            Content.SelectionFont = New Font(Content.SelectionFont, Content.SelectionFont.Style And (Not (Content.SelectionFont.Style And FontStyle.Strikeout)))
        Else
            Content.SelectionFont = New Font(Content.SelectionFont, Content.SelectionFont.Style Or FontStyle.Strikeout)
        End If

    End Sub


    Private Sub buttonTextColor_SelectedColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonTextColor.SelectedColorChanged, Btni_TextColor.SelectedColorChanged
        ' Both wired sources are color pickers, so the sender is cast directly and its color goes
        ' to the selection.
        Content.SelectionColor = DirectCast(sender, DevComponents.DotNetBar.ColorPickerDropDown).SelectedColor
    End Sub

    Private Sub comboFont_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboFont.SelectedIndexChanged
        Dim combo As DevComponents.DotNetBar.ComboBoxItem = TryCast(sender, DevComponents.DotNetBar.ComboBoxItem)
        ' Any exception while building the font is caught, which covers a mixed selection with no
        ' SelectionFont and a name that cannot form a font; either way the selection is left
        ' unchanged.
        If Not combo Is Nothing AndAlso Not combo.SelectedItem Is Nothing Then
            Try
                Dim newFont As New Font(combo.SelectedItem.ToString, Content.SelectionFont.Size)
                Content.SelectionFont = newFont
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub comboFontSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboFontSize.SelectedIndexChanged
        Dim combo As DevComponents.DotNetBar.ComboBoxItem = TryCast(sender, DevComponents.DotNetBar.ComboBoxItem)
        If Not combo Is Nothing AndAlso Not combo.SelectedItem Is Nothing Then
            ' The size items are whole numbers from 6 to 14, so they can be parsed as Integer. A
            ' selection that mixes fonts has no SelectionFont and is left as it is.
            If IsNothing(Content.SelectionFont) Then Exit Sub
            ' Only the family is carried over from the current font, together with the chosen
            ' size.
            Dim newFont As New Font(Content.SelectionFont.FontFamily, _
            Integer.Parse(combo.SelectedItem.ToString, CultureInfo.CurrentCulture))
            Content.SelectionFont = newFont
        End If
    End Sub

    Private Sub Btn_SendToWord_Click(sender As Object, e As EventArgs) Handles Btn_SendToWord.Click
        ' Word opens the page as rich text, so the formatting goes with it.
        Dim Word As Object = CreateObject("Word.Application")
        ' The same temp file name is used on every send, so each send overwrites the previous
        ' copy.
        Dim Page As String = IO.Path.Combine(IO.Path.GetTempPath, "WordPage.rtf")
        Content.SaveFile(Page)
        ' Word is driven late-bound through COM, so these members are resolved only at run time.
        Word.Documents.Open(Page)
        Word.Visible = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' The ribbon items that act on the selection are enabled only while there is one.
        For Each Item As DevComponents.DotNetBar.BaseItem In {buttonCut, buttonCopy, buttonFontBold, buttonFontItalic, buttonFontUnderline, buttonFontStrike, buttonTextColor, comboFont, comboFontSize}
            Item.Enabled = Content.SelectionLength > 0
        Next
    End Sub

    Private Sub Content_TextChanged(sender As Object, e As EventArgs) Handles Content.TextChanged
        ' The list is rebuilt on every change, and the status shows how many words passed the
        ' filter.
        L_Status.Text = ConverSentencesToWords(Content.Text).Count
    End Sub
End Class
