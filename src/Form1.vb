' Main window of a video search tool. Menus, check boxes, two optional date pickers and text boxes
' collect search parameters into the Friend fields, and Button1 or ToolStripButton1 copies the
' text inputs in and calls API.GetVideos. ЗаповнитиПерелікВідео handles each reply: it keeps
' requesting the next page while the reply reports has_more, collects every video in
' завантажені_відео, and fills ListView1 only after the last page. A local filter box rebuilds the
' list from that same collection. Rows carry the video id in Tag, so URLПоID can map a selection
' back to its URL for opening or copying. Window bounds, state and column widths are restored from
' My.Settings on load and saved on closing.
Option Explicit On

Imports System.Runtime.Serialization.Json
Imports System.IO
Imports System.Text
Imports System.Linq.Enumerable
Imports System.Text.RegularExpressions
Imports System.Media

Public Class Form1

    'з параметри пошуку
    Friend video_flags As New List(Of String)
    'яка сортуєтья — вставляється у пошуковий рядок як &sort=visited
    Friend sort As String
    'вставляється як основи&mode=vod або &mode=live.
    Friend mode As String
    '&is_created_for_kids=true або false
    Friend is_created_for_kids As String
    '&explicit=true або false
    Friend explicit As String
    ''' <summary>
    ''' Holds the Tag of the checked availability menu item, or an empty string when none is
    ''' checked; like the other search parameters it is Friend, so code outside the form can read
    ''' it.
    ''' </summary>
    Friend availability As String
    ''' <summary>
    ''' Set by ToolStripButton1_Click to a fixed list name.
    ''' </summary>
    Friend list As String
    'фільтр
    Friend family_filter As String = "true"
    ''' <summary>
    ''' Filled from TextBox1, trimmed, when Button1_Click starts a search.
    ''' </summary>
    Friend search As String
    'кодова на час у секундах, що дали зручно дату і час
    Friend created_before As String
    ''' <summary>
    ''' Whole seconds since 1970-01-01 UTC taken from dt_after, or empty when its box is unticked;
    ''' built the same way as created_before.
    ''' </summary>
    Friend created_after As String
    ''' <summary>
    ''' tags and owners are copied untrimmed from TextBoxTags and TextBoxUsers in Button1_Click;
    ''' channel holds the id stored in the chosen Channels menu item's Tag.
    ''' </summary>
    Friend tags As String
    Friend owners As String
    Friend channel As String
    Friend languages As String 'одне з вказаних значень

    'Зберігаємо відео які скачали
    Private завантажені_відео As New List(Of MyJSON.VideoClass)

    ''' <summary>
    ''' Created in code rather than by the designer and hosted in ToolStrip1 by Form1_Load; its
    ''' check box decides whether created_before is filled.
    ''' </summary>
    Private dt_before As New DateTimePicker
    Private dt_after As New DateTimePicker


    ''' <summary>
    ''' Gives each control placed directly on the form the system message-box font; nested controls
    ''' are not visited. Called from the constructor and again when the Window category of user
    ''' preferences changes, so fonts follow system settings while the form is open.
    ''' </summary>
    Private Sub ЗадатиШрифти()
        Dim ctrl As System.Windows.Forms.Control
        For Each ctrl In Me.Controls
            ctrl.Font = System.Drawing.SystemFonts.MessageBoxFont

            ' When a StatusStrip is found, StatusStrip1 is given the status font after the generic
            ' font set just above.
            If TypeOf ctrl Is StatusStrip Then
                StatusStrip1.Font = System.Drawing.SystemFonts.StatusFont
            End If
        Next
    End Sub

    Public Sub New()

        ' Set before InitializeComponent so controls that inherit the form font start with the
        ' icon-title font; ЗадатиШрифти then overrides the top-level controls.
        Me.Font = System.Drawing.SystemFonts.IconTitleFont
        ' The Me.InitializeComponent call is required for Windows Forms designer support.
        Me.InitializeComponent()
        ЗадатиШрифти()
        ' Lets font changes in system settings reach the open form through
        ' UserPreferenceChanged_Event_handler.
        AddHandler Microsoft.Win32.SystemEvents.UserPreferenceChanged, AddressOf UserPreferenceChanged_Event_handler

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub UserPreferenceChanged_Event_handler(sender As Object, e As Microsoft.Win32.UserPreferenceChangedEventArgs)
        ' Only the Window category triggers a refresh; other preference changes are ignored.
        If e.Category = Microsoft.Win32.UserPreferenceCategory.Window Then ЗадатиШрифти()
    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' Mono sizes a ToolStripTextBox to its text and drops the designed width; this keeps it.
        LanguagesToolStripTextBox.TextBox.MinimumSize = New Size(132, 0)
        ' Each label is added just ahead of its hosted picker, so the order of these Add calls
        ' sets the tool strip layout.
        ToolStrip1.Items.Add(New ToolStripLabel("Before"))

        With dt_before
            .ShowCheckBox = True
            ' Unchecked at start, so no date limit is used until the user ticks the box. Only the
            ' time part is shown, but the date part of Value still counts when it is converted to
            ' seconds.
            .Checked = False
            .Value = Now
            .Format = DateTimePickerFormat.Time
            .Width = 100

        End With
        Call ToolStrip1.Items.Add(New ToolStripControlHost(dt_before))
        ToolStrip1.Items.Add(New ToolStripLabel("After"))
        With dt_after
            .ShowCheckBox = True
            .Checked = False
            .Value = Now
            .Format = DateTimePickerFormat.Time
            .Width = 100
        End With

        Call ToolStrip1.Items.Add(New ToolStripControlHost(dt_after))

        'завантажуємо перелік гоовних категорій і додаємо в меню "Канали"
        Dim reply As String = API.GetChannels
        If String.IsNullOrEmpty(reply) = False Then
            Dim jsonser As New DataContractJsonSerializer(GetType(MyJSON.ChannelsClass))
            Dim ms As New MemoryStream(Encoding.UTF8.GetBytes(reply))
            Dim o As MyJSON.ChannelsClass = DirectCast(jsonser.ReadObject(ms), MyJSON.ChannelsClass)
            If IsNothing(o) = False Then
                For Each c As MyJSON.ChannelClass In o.list
                    ' A single & in a menu caption marks a mnemonic, so it is doubled to show
                    ' literally: "A & B" becomes "A && B" and displays as "A & B".
                    Dim cb = New ToolStripMenuItem(c.name.Replace("&", "&&"))
                    With cb
                        ' ChannelSelectionToolStripMenuItemClick copies this id into channel.
                        .Tag = c.id
                        .CheckOnClick = True
                        .Checked = False
                    End With
                    AddHandler cb.Click, AddressOf ChannelSelectionToolStripMenuItemClick
                    Call ChannelsToolStripMenuItem.DropDownItems.Add(cb)
                Next
            End If
        End If


        'налаштовуємо вікно
        If My.Settings.WindowState = FormWindowState.Maximized Then WindowState = FormWindowState.Maximized
        If My.Settings.WindowState = FormWindowState.Normal Then
            ' The saved location is used only if at least 20% of the saved rectangle lies on the
            ' current screens' working areas; otherwise only the size is restored and the form
            ' keeps its default location.
            If IsOnScreen(My.Settings.WindowLocation, My.Settings.WindowSize, 0.2) Then
                If My.Settings.WindowLocation.IsEmpty = False Then Location = My.Settings.WindowLocation
                If My.Settings.WindowSize.IsEmpty = False Then Size = My.Settings.WindowSize
            Else
                If My.Settings.WindowSize.IsEmpty = False Then Size = My.Settings.WindowSize
            End If
        End If
        '
        'налаштовуємо ширину стовбця
        If IsNothing(My.Settings.ListVuewHeadersWidths) = False AndAlso My.Settings.ListVuewHeadersWidths.Count > 0 Then
            For c As Integer = 0 To ListView1.Columns.Count - 1
                ' Widths are applied by index, pairing column c with the c-th width saved in
                ' Form1_FormClosing.
                ListView1.Columns(c).Width = CType(My.Settings.ListVuewHeadersWidths(c), Integer)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Sums the area of the rectangle lying inside each screen's working area and compares it with
    ''' the requested share of the whole. A 1000×800 rectangle needs 160000 pixels at 0.2; if
    ''' 300×600 of it is on one screen, 180000 ≥ 160000 gives True.
    ''' </summary>
    Public Function IsOnScreen(ByVal RecLocation As Point, RecSize As Size, Optional ByVal MinPercentOnScreen As Double = 0.2) As Boolean

        Dim onScreen As Double = 0

        Dim formRect As Rectangle = New Rectangle(RecLocation, RecSize)

        For Each scrn As Screen In Screen.AllScreens

            Dim intersect As Rectangle = Rectangle.Intersect(formRect, scrn.WorkingArea)

            ' An empty intersection has zero width or height and adds nothing.
            If intersect.Width <> 0 And intersect.Height <> 0 Then
                onScreen += intersect.Width * intersect.Height
            End If
        Next

        ' A zero-size rectangle gives 0 ≥ 0, so it counts as on screen.
        Return onScreen >= formRect.Width * formRect.Height * MinPercentOnScreen
    End Function

    ''' <summary>
    ''' Each check box's Tag holds the flag text. Ticking adds it once and unticking removes it, and
    ''' removing an absent flag does nothing, so this handler never adds a duplicate.
    ''' </summary>
    Private Sub VideoFlagCheckBox_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox13.Click, CheckBox11.Click, CheckBox9.Click, CheckBox8.Click, CheckBox7.Click, CheckBox6.Click, CheckBox5.Click, CheckBox4.Click, CheckBox3.Click, CheckBox2.Click, CheckBox16.Click, CheckBox15.Click, CheckBox14.Click, CheckBox12.Click, CheckBox10.Click, CheckBox1.Click, CheckBox17.Click
        Dim v As String = DirectCast(sender, CheckBox).Tag.ToString
        If DirectCast(sender, CheckBox).Checked = True Then
            If video_flags.Contains(v) = False Then video_flags.Add(v)
        Else
            video_flags.Remove(v)
        End If
    End Sub

    Private Sub SortToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles VisitedWeekToolStripMenuItem.Click, VisitedTodayToolStripMenuItem.Click, VisitedMonthToolStripMenuItem.Click, VisitedHourToolStripMenuItem.Click, VisitedToolStripMenuItem.Click, TrendingToolStripMenuItem.Click, RelevanceToolStripMenuItem.Click, RecentToolStripMenuItem.Click, RandomToolStripMenuItem.Click, OldToolStripMenuItem.Click, LiveAuduienceToolStripMenuItem.Click, LiveAiringTimeToolStripMenuItem.Click, LeastVisitedToolStripMenuItem.Click, IdAscToolStripMenuItem.Click
        Dim s As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        ' UncheckToolStripMenuItemGroup clears the other items of the same drop-down so the group
        ' acts like radio buttons; if the click left this item unchecked, sort becomes empty and
        ' no sort is chosen.
        UncheckToolStripMenuItemGroup(s)
        If s.Checked = False Then sort = "" : Exit Sub
        sort = s.Tag.ToString
    End Sub

    Private Sub ModeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LiveToolStripMenuItem.Click, VodToolStripMenuItem.Click
        Dim s As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        UncheckToolStripMenuItemGroup(s)

        ' Same pattern as SortToolStripMenuItem_Click: an item left unchecked leaves mode empty.
        If s.Checked = False Then mode = "" : Exit Sub
        mode = s.Tag.ToString
    End Sub

    Private Sub IsCreatedForKidsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles YesToolStripMenuItem.Click, NoToolStripMenuItem.Click
        Dim s As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        UncheckToolStripMenuItemGroup(s)
        If s.Checked = False Then is_created_for_kids = "" : Exit Sub
        is_created_for_kids = s.Tag.ToString
    End Sub

    Private Sub ExplicitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NoToolStripMenuItem1.Click, YesToolStripMenuItem1.Click
        Dim s As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        UncheckToolStripMenuItemGroup(s)
        ' The Yes and No items of this menu are exclusive; unchecking the current one sets
        ' explicit to an empty string.
        If s.Checked = False Then explicit = "" : Exit Sub
        explicit = s.Tag.ToString
    End Sub

    Private Sub AvailabilityToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NoToolStripMenuItem2.Click, YesToolStripMenuItem2.Click
        Dim s As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        UncheckToolStripMenuItemGroup(s)
        If s.Checked = False Then availability = "" : Exit Sub
        availability = s.Tag.ToString
    End Sub

    ''' <summary>
    ''' Stores the check box state as the text "true" or "false" rather than a Boolean, in the same
    ''' form as the field's initial "true".
    ''' </summary>
    Private Sub CheckBox18_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox18.Click
        If DirectCast(sender, CheckBox).Checked = True Then
            family_filter = "true"
        Else
            family_filter = "false"
        End If
    End Sub
    ''' <summary>
    ''' Matches a page parameter such as "&amp;page=12", so ЗаповнитиПерелікВідео can replace its
    ''' number instead of appending a second one.
    ''' </summary>
    Private page_regex As New Regex("&page=\d+")
    ''' <summary>
    ''' Starts a new search. It does nothing while a menu drop-down is open, while ListView1 has
    ''' focus, or when TextBox1 holds only spaces. Otherwise it copies the text inputs and date
    ''' pickers into the search fields, marks the list for clearing and calls API.GetVideos.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click

        If drop_down_open = True Then Exit Sub
        If ListView1.Focused = True Then Exit Sub 'якщо ми знаходимося у списку і натискаємо на Ентер то не відбуваємося
        ' Trim removes surrounding spaces, so a query made only of blanks counts as empty.
        If String.IsNullOrEmpty(Trim(TextBox1.Text)) = True Then Exit Sub

        If dt_before.Checked = True Then
            ' This is whole seconds since 1970-01-01 UTC, taken from the picker's local time, so no
            ' fraction or decimal comma is sent. For example, 1970-01-02 00:00:00.5 UTC gives "86400".
            created_before = CType(Math.Floor((dt_before.Value.ToUniversalTime - New System.DateTime(1970, 1, 1, 0, 0, 0)).TotalSeconds), String)
        Else
            created_before = String.Empty
        End If
        If dt_after.Checked = True Then
            created_after = CType(Math.Floor((dt_after.Value.ToUniversalTime - New System.DateTime(1970, 1, 1, 0, 0, 0)).TotalSeconds), String)
        Else
            created_after = String.Empty
        End If

        tags = TextBoxTags.Text
        owners = TextBoxUsers.Text
        search = Trim(TextBox1.Text)
        languages = Trim(LanguagesToolStripTextBox.Text)
        listViewТребаОчиститиПередЗавантаженнямНовихДанних = True 'по замовчуванню будемо стирати поперед зарнні данні у ListView
        API.GetVideos()

    End Sub
    Private drop_down_open As Boolean 'позначає що у нас вече влдкритий листингом це для того щоб клавіша Enter не задіяна у пошуку позаяк вона задіяна поточному елементе меню 

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' Trims the same way Button1_Click does.
        search = Trim(DirectCast(sender, TextBox).Text)
    End Sub

    Private Sub ChannelSelectionToolStripMenuItemClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim s As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        UncheckToolStripMenuItemGroup(s)
        ' Channel items are created with CheckOnClick in Form1_Load, so clicking the checked
        ' channel again unchecks it and clears channel.
        If s.Checked = False Then channel = "" : Exit Sub
        channel = s.Tag.ToString
    End Sub

    ''' <summary>
    ''' Unchecks every item in c's parent drop-down except c itself, leaving c's own state to the
    ''' click. c must have a ToolStripMenuItem as OwnerItem, and every item in that drop-down must
    ''' be a ToolStripMenuItem, or the casts throw.
    ''' </summary>
    Private Sub UncheckToolStripMenuItemGroup(ByRef c As ToolStripMenuItem)

        For Each itm As ToolStripMenuItem In CType(c.OwnerItem, ToolStripMenuItem).DropDownItems
            If itm.Equals(c) = False Then
                itm.Checked = False
            End If
        Next

    End Sub

    ''' <summary>
    ''' Handles one page of results held in d.response for the request d.url. Videos pile up in
    ''' завантажені_відео across pages, and ListView1 is filled only when the last page arrives,
    ''' from the whole collection.
    ''' </summary>
    Friend Sub ЗаповнитиПерелікВідео(ByRef d As Glb.bgwarg)
        If String.IsNullOrEmpty(d.response) = True Then
            ToolStripProgressBar1.Visible = False
            MsgBox("Empty response from Dailymotion", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        'виправляємо зворотні слешші
        d.response = d.response.Replace("\/", "/")


        'вставляємо у ListVIew
        Dim jsonser As New DataContractJsonSerializer(GetType(MyJSON.VideosClass))
        Dim ms As New MemoryStream(Encoding.UTF8.GetBytes(d.response))
        Dim o As MyJSON.VideosClass = DirectCast(jsonser.ReadObject(ms), MyJSON.VideosClass)
        ' An empty page stops here, before the clear step, so whatever ListView1 showed before
        ' stays shown.
        If o.list.Count <= 0 Then
            ToolStripProgressBar1.Visible = False
            MsgBox("Nothing was found", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ToolStripProgressBar1.Visible = True
        ToolStripStatusLabel2.Text = "Downloading…"
        ' The flag is set in Button1_Click and ToolStripButton1_Click, so the first page of a new
        ' search or list clears the old results. Later pages of the same search append to them.
        If listViewТребаОчиститиПередЗавантаженнямНовихДанних = True Then
            ListView1.Items.Clear()
            завантажені_відео.Clear()
            listViewТребаОчиститиПередЗавантаженнямНовихДанних = False
        End If

        завантажені_відео.AddRange(o.list)
        'чи потрібно ще щось завантажувати
        If o.has_more = True Then
            ' With no page parameter one is appended, so o.page 1 adds "&page=2"; otherwise the
            ' number is replaced, so "&page=2" with o.page 2 becomes "&page=3".
            If Not page_regex.Match(d.url).Success Then
                d.url = d.url + "&page=" + CType(o.page + 1UI, String)
            Else
                d.url = page_regex.Replace(d.url, "&page=" + CType(o.page + 1UI, String))
            End If
            ' The next page is requested and this call ends; the list is filled on a later call,
            ' once has_more is False.
            API.GetVideos(d.url)
            Exit Sub
        End If

        ToolStripStatusLabel2.Text = String.Empty

        ' BeginUpdate and SuspendLayout stop redrawing while many items are added; the matching
        ' ResumeLayout and EndUpdate follow the loop.
        With ListView1
            .BeginUpdate()
            .SuspendLayout()
        End With
        ToolStripProgressBar1.Visible = True

        For c As Integer = 0 To завантажені_відео.Count - 1
            ListView1.Items.Add(СтворитиListViewItem(завантажені_відео(c)))
        Next

        With ListView1
            .ResumeLayout()
            .EndUpdate()

        End With
        ToolStripProgressBar1.Visible = False
        ' The sound signals that loading has finished; the list is then focused with its first
        ' item selected, so keys act on it at once.
        SystemSounds.Asterisk.Play()
        With ListView1
            If .Items.Count > 0 Then
                .Focus()
                .Items.Item(0).Selected = True
            End If
        End With

    End Sub
    ''' <summary>
    ''' Builds one row: title as text, then owner, channel, comma-joined tags, created and uploaded
    ''' dates, upper-cased language or "None", and description. This order must match ListView1's
    ''' columns. Tag holds the video id for URLПоID. For example, tags {"cats","fun"} show as
    ''' "cats,fun".
    ''' </summary>
    Private Function СтворитиListViewItem(ByRef v As MyJSON.VideoClass) As ListViewItem
        Dim itm As New ListViewItem(v.title)
        With itm
            .Tag = v.id
            .SubItems.Add(v.owner_username)
            .SubItems.Add(v.channel_name)
            .SubItems.Add(String.Join(",", v.tags.ToArray))
            .SubItems.Add(v.Created_time.ToShortDateString)
            .SubItems.Add(v.Uploaded_time.ToShortDateString)
            If String.IsNullOrEmpty(v.language) = False Then
                .SubItems.Add(UCase(v.language))
            Else
                .SubItems.Add("None")
            End If
            .SubItems.Add(v.description)
        End With
        Return itm
    End Function


    ''' <summary>
    ''' Loads a fixed list rather than a text search; the flag makes its first page replace the
    ''' current results.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1.Click
        list = "what-to-watch"
        listViewТребаОчиститиПередЗавантаженнямНовихДанних = True
        API.GetVideos()
    End Sub

    'кнопки F3 F FindNext
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        ' F3 alone or Ctrl+F moves focus to the filter box.
        If e.KeyCode = Keys.F3 AndAlso e.Modifiers = Keys.None Then
            e.Handled = True
            TextBoxFilter.Focus()
        End If
        If e.KeyCode = Keys.F AndAlso e.Control = True Then
            e.Handled = True
            TextBoxFilter.Focus()
        End If
    End Sub

    Private Sub TextBoxFilter_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxFilter.KeyUp
        ' Escape clears the box and restores the full list; any other key reruns the filter, which
        ' skips text it has already applied.
        If e.KeyCode = Keys.Escape AndAlso e.Modifiers = Keys.None Then
            DirectCast(sender, TextBox).ResetText()
            e.Handled = True
            ОчиститиПошук()
        Else
            ЗнайтиТекстВПерелікуВідео()
        End If
    End Sub

    Private Sub TextBoxFilter_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxFilter.TextChanged
        ' Count here is the LINQ count of the string's characters, so this runs whenever the box
        ' becomes empty.
        If Count(DirectCast(sender, TextBox).Text) = 0 Then ОчиститиПошук()
    End Sub



    ''' <summary>
    ''' Puts every loaded video back into ListView1 and forgets the last filter text and its
    ''' matches.
    ''' </summary>
    Private Sub ОчиститиПошук()
        ' The full list is rebuilt only when a filter was applied since the last reset: a filter
        ' that matches nothing leaves the earlier matches shown. Otherwise the list already shows
        ' everything.
        If IsNothing(ЗнайденіListViewItems) Then Exit Sub 'Nothing
        If ЗнайденіListViewItems.Count <= 0 AndAlso String.IsNullOrEmpty(текст_який_шукали_попереднього_разу) Then Exit Sub 'Empty

        текст_який_шукали_попереднього_разу = String.Empty

        With ListView1

            .BeginUpdate()
            .SuspendLayout()

            .Items.Clear()
            For c As Integer = 0 To завантажені_відео.Count - 1
                .Items.Add(СтворитиListViewItem(завантажені_відео(c)))
            Next

            .ResumeLayout()
            .EndUpdate()

        End With
        ЗнайденіListViewItems.Clear()
    End Sub
    ''' <summary>
    ''' Rows built by the last filter run; Nothing until the first filter is applied.
    ''' </summary>
    Private ЗнайденіListViewItems As List(Of ListViewItem)
    ''' <summary>
    ''' Lower-cased text of the last filter run, used to skip repeating the same filter on each key
    ''' release.
    ''' </summary>
    Private текст_який_шукали_попереднього_разу As String
    ''' <summary>
    ''' Filters the loaded videos by the text in TextBoxFilter, ignoring case, and shows the matches
    ''' in ListView1. Fields are checked in the order title, description, owner, channel, tags,
    ''' language, and a video is added at its first match, so it appears once.
    ''' </summary>
    Private Sub ЗнайтиТекстВПерелікуВідео()
        If IsNothing(завантажені_відео) Then Exit Sub 'Nothing
        If завантажені_відео.Count <= 0 Then Exit Sub 'Empty
        Dim f As String = Trim(TextBoxFilter.Text)
        ' Control characters such as a tab are removed, so "ab" followed by a tab filters the same
        ' as "ab".
        f = Regex.Replace(f, "[\x00-\x1F]", "")
        If String.IsNullOrEmpty(f) = True Then Exit Sub
        ' One-character filters are ignored, and the list stays as it was.
        If Count(f) < 2 Then Exit Sub
        f = f.ToLowerInvariant 'lower case
        ' Arrow or modifier keys fire KeyUp without changing the text; this check keeps them from
        ' rebuilding the list.
        If String.IsNullOrEmpty(текст_який_шукали_попереднього_разу) = False AndAlso f = текст_який_шукали_попереднього_разу Then Exit Sub
        текст_який_шукали_попереднього_разу = f

        ЗнайденіListViewItems = New List(Of ListViewItem)

        Dim v As MyJSON.VideoClass
        For c As Integer = 0 To завантажені_відео.Count - 1
            v = завантажені_відео(c)
            If v.title.ToLowerInvariant.Contains(f) = True Then
                ЗнайденіListViewItems.Add(СтворитиListViewItem(v))
            ElseIf String.IsNullOrEmpty(v.description) = False AndAlso _
                    v.description.ToLowerInvariant.Contains(f) = True Then
                ЗнайденіListViewItems.Add(СтворитиListViewItem(v))
            ElseIf String.IsNullOrEmpty(v.owner_username) = False AndAlso _
                    v.owner_username.ToLowerInvariant.Contains(f) = True Then
                ЗнайденіListViewItems.Add(СтворитиListViewItem(v))
            ElseIf String.IsNullOrEmpty(v.channel_name) = False AndAlso _
                v.channel_name.ToLowerInvariant.Contains(f) = True Then
                ЗнайденіListViewItems.Add(СтворитиListViewItem(v))
            Else
                ' Tags and language are checked only after the earlier fields missed; знайдено
                ' stops a tag match from being followed by a language match for the same video.
                Dim знайдено As Boolean = False
                If IsNothing(v.tags) = False Then
                    For Each t As String In v.tags
                        If t.ToLowerInvariant.Contains(f) Then
                            ЗнайденіListViewItems.Add(СтворитиListViewItem(v))
                            знайдено = True
                            Exit For
                        End If
                    Next
                End If
                If знайдено = False AndAlso String.IsNullOrEmpty(v.language) = False AndAlso _
                    v.language.ToLowerInvariant.Contains(f) Then
                    ЗнайденіListViewItems.Add(СтворитиListViewItem(v))
                End If
            End If

        Next

        If IsNothing(ЗнайденіListViewItems) Then Exit Sub 'Nothing
        If ЗнайденіListViewItems.Count > 0 Then
            With ListView1

                .BeginUpdate()
                .SuspendLayout()

                .Items.Clear()
                For c As Integer = 0 To ЗнайденіListViewItems.Count - 1
                    ' The found items themselves are added: under Mono a copy's sub-items still
                    ' belong to the original, and its columns show blank.
                    .Items.Add(ЗнайденіListViewItems(c))
                Next

                .ResumeLayout()
                .EndUpdate()

            End With
        End If

    End Sub
    ''' <summary>
    ''' Finds the video with this id by linear search and returns its created ("c") or uploaded
    ''' ("u") time; DateTime.MinValue comes back when the id is unknown or dt is any other text.
    ''' </summary>
    Friend Function ОтриматиДатуСтворенняАбоПублікації(ByVal id As String, ByVal dt As String) As DateTime 'dt = "c" або "u"
        Dim d As DateTime = DateTime.MinValue
        For c As Integer = 0 To завантажені_відео.Count - 1
            If завантажені_відео(c).id = id Then
                If dt = "c" Then d = завантажені_відео(c).Created_time
                If dt = "u" Then d = завантажені_відео(c).Uploaded_time
                Exit For
            End If
        Next
        Return d
    End Function
    ''' <summary>
    ''' A new comparer is made for the clicked column each time; assigning ListViewItemSorter makes
    ''' the ListView sort at once.
    ''' </summary>
    Private Sub ListView1_ColumnClick(ByVal sender As Object, ByVal e As ColumnClickEventArgs) Handles ListView1.ColumnClick
        ' Set the ListViewItemSorter property to a new CompareListViewItems

        ' object to sort the ListView using the chosen column.

        DirectCast(sender, ListView).ListViewItemSorter = New CompareListViewItems(e.Column, DirectCast(sender, ListView))

    End Sub

    ''' <summary>
    ''' Linear search of the loaded videos by id; an unknown id gives an empty string.
    ''' </summary>
    Private Function URLПоID(ByVal id As String) As String

        For c As Integer = 0 To завантажені_відео.Count - 1
            If завантажені_відео(c).id = id Then Return завантажені_відео(c).url
        Next
        Return ""

    End Function


    ''' <summary>
    ''' Set True by Button1_Click and ToolStripButton1_Click, and reset once the first page of
    ''' results has cleared the list.
    ''' </summary>
    Private listViewТребаОчиститиПередЗавантаженнямНовихДанних As Boolean

    ''' <summary>
    ''' Acts on the first selected item only: Enter opens its URL, and Ctrl+C or Ctrl+Insert copy it
    ''' as Unicode text, with a sound as confirmation.
    ''' </summary>
    Private Sub ListView1_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ListView1.KeyUp
        'отип всі следуючи події лише для першого вибраного елемнта
        Dim l As ListView = CType(sender, ListView)
        If l.SelectedItems.Count <= 0 Then Exit Sub 'Empty

        If e.KeyCode = Keys.Return AndAlso e.Modifiers = Keys.None Then
            Glb.OpenInBrowser(URLПоID(l.SelectedItems.Item(0).Tag.ToString))
        End If
        If e.KeyCode = Keys.C AndAlso e.Modifiers = Keys.Control Then

            Clipboard.SetText(URLПоID(l.SelectedItems.Item(0).Tag.ToString), TextDataFormat.UnicodeText)
            SystemSounds.Asterisk.Play()
        End If
        If e.KeyCode = Keys.Insert AndAlso e.Modifiers = Keys.Control Then
            Clipboard.SetText(URLПоID(l.SelectedItems.Item(0).Tag.ToString), TextDataFormat.UnicodeText)
            SystemSounds.Asterisk.Play()
        End If

    End Sub

    ''' <summary>
    ''' Opening any of these menus sets drop_down_open, which Button1_Click checks.
    ''' </summary>
    Private Sub MenuToolStripMenuItem_DropDownOpened(ByVal sender As Object, ByVal e As EventArgs) Handles ChannelsToolStripMenuItem.DropDownOpened, AvailabilityToolStripMenuItem.DropDownOpened, SortToolStripMenuItem.DropDownOpened, ToolStripMenuItem1.DropDownOpened, IsCreatedForKidsToolStripMenuItem.DropDownOpened, ExplicitToolStripMenuItem.DropDownOpened
        drop_down_open = True
    End Sub
    Private Sub MenuToolStripMenuItem_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles AvailabilityToolStripMenuItem.DropDownClosed, SortToolStripMenuItem.DropDownClosed, ToolStripMenuItem1.DropDownClosed, IsCreatedForKidsToolStripMenuItem.DropDownClosed, ExplicitToolStripMenuItem.DropDownClosed, ChannelsToolStripMenuItem.DropDownClosed
        ' Both handler lists name the same six menus, so each opening has a matching reset.
        drop_down_open = False
    End Sub

    ''' <summary>
    ''' Opens a mail link in the browser and also shows the address in a message box; reached from
    ''' the status label and from the help request.
    ''' </summary>
    Private Sub Send_email()
        Glb.OpenInBrowser("mailto:author@mail.example")
        MsgBox("author@mail.example", MsgBoxStyle.Information)
    End Sub

    Private Sub ToolStripStatusLabel1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripStatusLabel1.Click
        Send_email()
    End Sub

    Private Sub Form1_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        Send_email()
    End Sub

    Private Sub ListView1_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.ItemActivate
        Dim l As ListView = CType(sender, ListView)
        If l.SelectedItems.Count <= 0 Then Exit Sub 'Empty
        ' Opens the first selected video's URL with the same lookup as ListView1_KeyUp.
        Glb.OpenInBrowser(URLПоID(l.SelectedItems.Item(0).Tag.ToString))

    End Sub

    Private Sub ListView1_ItemSelectionChanged(ByVal sender As Object, ByVal e As ListViewItemSelectionChangedEventArgs) Handles ListView1.ItemSelectionChanged
        ' The status label shows the title of the item just selected.
        If e.IsSelected = True Then ToolStripStatusLabel2.Text = e.Item.Text
    End Sub

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing

        ' Widths are stored by column index, which Form1_Load reads back in the same order.
        Dim l As New ArrayList(ListView1.Columns.Count - 1)
        For c As Integer = 0 To ListView1.Columns.Count - 1
            l.Add(ListView1.Columns(c).Width)
        Next c
        My.Settings.ListVuewHeadersWidths = l
        ' A minimized window's own bounds are those of its icon, so its normal bounds are kept.
        Dim b As Rectangle = If(Me.WindowState = FormWindowState.Minimized, Me.RestoreBounds, Me.Bounds)
        My.Settings.WindowLocation = b.Location
        My.Settings.WindowSize = b.Size
        ' A minimized close keeps the state stored earlier, so Form1_Load still finds Normal or
        ' Maximized.
        If Me.WindowState <> FormWindowState.Minimized Then My.Settings.WindowState = Me.WindowState
    End Sub
End Class
