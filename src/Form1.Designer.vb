<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                RemoveHandler Microsoft.Win32.SystemEvents.UserPreferenceChanged, AddressOf UserPreferenceChanged_Event_handler
            End If
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Необходимо для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()

        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ChannelsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SortToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisitedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisitedHourToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisitedTodayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisitedWeekToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisitedMonthToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelevanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RandomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrendingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OldToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LiveAuduienceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LeastVisitedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LiveAiringTimeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IdAscToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VodToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LiveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IsCreatedForKidsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.YesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExplicitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.YesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AvailabilityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.YesToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.LanguagesToolStripTextBox = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxTags = New System.Windows.Forms.TextBox()
        Me.TextBoxUsers = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeaderTitle = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeaderUser = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeaderChannel = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeaderTags = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeaderCreated = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeaderUploaded = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeaderLanguage = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeaderDescription = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxFilter = New System.Windows.Forms.TextBox()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChannelsToolStripMenuItem, Me.SortToolStripMenuItem, Me.ToolStripMenuItem1, Me.IsCreatedForKidsToolStripMenuItem, Me.ExplicitToolStripMenuItem, Me.AvailabilityToolStripMenuItem})
        Me.MenuStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(977, 28)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ChannelsToolStripMenuItem
        '
        Me.ChannelsToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ChannelsToolStripMenuItem.Name = "ChannelsToolStripMenuItem"
        Me.ChannelsToolStripMenuItem.Size = New System.Drawing.Size(80, 24)
        Me.ChannelsToolStripMenuItem.Text = "&Channels"
        '
        'SortToolStripMenuItem
        '
        Me.SortToolStripMenuItem.CheckOnClick = True
        Me.SortToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.SortToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RecentToolStripMenuItem, Me.VisitedToolStripMenuItem, Me.VisitedHourToolStripMenuItem, Me.VisitedTodayToolStripMenuItem, Me.VisitedWeekToolStripMenuItem, Me.VisitedMonthToolStripMenuItem, Me.RelevanceToolStripMenuItem, Me.RandomToolStripMenuItem, Me.TrendingToolStripMenuItem, Me.OldToolStripMenuItem, Me.LiveAuduienceToolStripMenuItem, Me.LeastVisitedToolStripMenuItem, Me.LiveAiringTimeToolStripMenuItem, Me.IdAscToolStripMenuItem})
        Me.SortToolStripMenuItem.Name = "SortToolStripMenuItem"
        Me.SortToolStripMenuItem.Size = New System.Drawing.Size(88, 24)
        Me.SortToolStripMenuItem.Text = "Sort &order"
        '
        'RecentToolStripMenuItem
        '
        Me.RecentToolStripMenuItem.CheckOnClick = True
        Me.RecentToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.RecentToolStripMenuItem.Name = "RecentToolStripMenuItem"
        Me.RecentToolStripMenuItem.Size = New System.Drawing.Size(180, 24)
        Me.RecentToolStripMenuItem.Tag = "recent"
        Me.RecentToolStripMenuItem.Text = "Recent"
        '
        'VisitedToolStripMenuItem
        '
        Me.VisitedToolStripMenuItem.CheckOnClick = True
        Me.VisitedToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.VisitedToolStripMenuItem.Name = "VisitedToolStripMenuItem"
        Me.VisitedToolStripMenuItem.Size = New System.Drawing.Size(180, 24)
        Me.VisitedToolStripMenuItem.Tag = "visited"
        Me.VisitedToolStripMenuItem.Text = "Visited"
        '
        'VisitedHourToolStripMenuItem
        '
        Me.VisitedHourToolStripMenuItem.CheckOnClick = True
        Me.VisitedHourToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.VisitedHourToolStripMenuItem.Name = "VisitedHourToolStripMenuItem"
        Me.VisitedHourToolStripMenuItem.Size = New System.Drawing.Size(180, 24)
        Me.VisitedHourToolStripMenuItem.Tag = "visited-hour"
        Me.VisitedHourToolStripMenuItem.Text = "Visited hour"
        '
        'VisitedTodayToolStripMenuItem
        '
        Me.VisitedTodayToolStripMenuItem.CheckOnClick = True
        Me.VisitedTodayToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.VisitedTodayToolStripMenuItem.Name = "VisitedTodayToolStripMenuItem"
        Me.VisitedTodayToolStripMenuItem.Size = New System.Drawing.Size(180, 24)
        Me.VisitedTodayToolStripMenuItem.Tag = "visited-today"
        Me.VisitedTodayToolStripMenuItem.Text = "Visited today"
        '
        'VisitedWeekToolStripMenuItem
        '
        Me.VisitedWeekToolStripMenuItem.CheckOnClick = True
        Me.VisitedWeekToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.VisitedWeekToolStripMenuItem.Name = "VisitedWeekToolStripMenuItem"
        Me.VisitedWeekToolStripMenuItem.Size = New System.Drawing.Size(180, 24)
        Me.VisitedWeekToolStripMenuItem.Tag = "visited-week"
        Me.VisitedWeekToolStripMenuItem.Text = "Visited week"
        '
        'VisitedMonthToolStripMenuItem
        '
        Me.VisitedMonthToolStripMenuItem.CheckOnClick = True
        Me.VisitedMonthToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.VisitedMonthToolStripMenuItem.Name = "VisitedMonthToolStripMenuItem"
        Me.VisitedMonthToolStripMenuItem.Size = New System.Drawing.Size(180, 24)
        Me.VisitedMonthToolStripMenuItem.Tag = "visited-month"
        Me.VisitedMonthToolStripMenuItem.Text = "Visited month"
        '
        'RelevanceToolStripMenuItem
        '
        Me.RelevanceToolStripMenuItem.CheckOnClick = True
        Me.RelevanceToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.RelevanceToolStripMenuItem.Name = "RelevanceToolStripMenuItem"
        Me.RelevanceToolStripMenuItem.Size = New System.Drawing.Size(180, 24)
        Me.RelevanceToolStripMenuItem.Tag = "relevance"
        Me.RelevanceToolStripMenuItem.Text = "Relevance"
        '
        'RandomToolStripMenuItem
        '
        Me.RandomToolStripMenuItem.CheckOnClick = True
        Me.RandomToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.RandomToolStripMenuItem.Name = "RandomToolStripMenuItem"
        Me.RandomToolStripMenuItem.Size = New System.Drawing.Size(180, 24)
        Me.RandomToolStripMenuItem.Tag = "random"
        Me.RandomToolStripMenuItem.Text = "Random"
        '
        'TrendingToolStripMenuItem
        '
        Me.TrendingToolStripMenuItem.CheckOnClick = True
        Me.TrendingToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TrendingToolStripMenuItem.Name = "TrendingToolStripMenuItem"
        Me.TrendingToolStripMenuItem.Size = New System.Drawing.Size(180, 24)
        Me.TrendingToolStripMenuItem.Tag = "trending"
        Me.TrendingToolStripMenuItem.Text = "Trending"
        '
        'OldToolStripMenuItem
        '
        Me.OldToolStripMenuItem.CheckOnClick = True
        Me.OldToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.OldToolStripMenuItem.Name = "OldToolStripMenuItem"
        Me.OldToolStripMenuItem.Size = New System.Drawing.Size(180, 24)
        Me.OldToolStripMenuItem.Tag = "old"
        Me.OldToolStripMenuItem.Text = "Old"
        '
        'LiveAuduienceToolStripMenuItem
        '
        Me.LiveAuduienceToolStripMenuItem.CheckOnClick = True
        Me.LiveAuduienceToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.LiveAuduienceToolStripMenuItem.Name = "LiveAuduienceToolStripMenuItem"
        Me.LiveAuduienceToolStripMenuItem.Size = New System.Drawing.Size(180, 24)
        Me.LiveAuduienceToolStripMenuItem.Tag = "live-audience"
        Me.LiveAuduienceToolStripMenuItem.Text = "Live auduience"
        '
        'LeastVisitedToolStripMenuItem
        '
        Me.LeastVisitedToolStripMenuItem.CheckOnClick = True
        Me.LeastVisitedToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.LeastVisitedToolStripMenuItem.Name = "LeastVisitedToolStripMenuItem"
        Me.LeastVisitedToolStripMenuItem.Size = New System.Drawing.Size(180, 24)
        Me.LeastVisitedToolStripMenuItem.Tag = "least-visited"
        Me.LeastVisitedToolStripMenuItem.Text = "Least visited"
        '
        'LiveAiringTimeToolStripMenuItem
        '
        Me.LiveAiringTimeToolStripMenuItem.CheckOnClick = True
        Me.LiveAiringTimeToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.LiveAiringTimeToolStripMenuItem.Name = "LiveAiringTimeToolStripMenuItem"
        Me.LiveAiringTimeToolStripMenuItem.Size = New System.Drawing.Size(180, 24)
        Me.LiveAiringTimeToolStripMenuItem.Tag = "live-airing-time"
        Me.LiveAiringTimeToolStripMenuItem.Text = "Live airing time"
        '
        'IdAscToolStripMenuItem
        '
        Me.IdAscToolStripMenuItem.CheckOnClick = True
        Me.IdAscToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.IdAscToolStripMenuItem.Name = "IdAscToolStripMenuItem"
        Me.IdAscToolStripMenuItem.Size = New System.Drawing.Size(180, 24)
        Me.IdAscToolStripMenuItem.Tag = "id-asc"
        Me.IdAscToolStripMenuItem.Text = "Id asc"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.CheckOnClick = True
        Me.ToolStripMenuItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VodToolStripMenuItem, Me.LiveToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(60, 24)
        Me.ToolStripMenuItem1.Text = "&Mode"
        '
        'VodToolStripMenuItem
        '
        Me.VodToolStripMenuItem.CheckOnClick = True
        Me.VodToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.VodToolStripMenuItem.Name = "VodToolStripMenuItem"
        Me.VodToolStripMenuItem.Size = New System.Drawing.Size(105, 24)
        Me.VodToolStripMenuItem.Tag = "vod"
        Me.VodToolStripMenuItem.Text = "Vod"
        '
        'LiveToolStripMenuItem
        '
        Me.LiveToolStripMenuItem.CheckOnClick = True
        Me.LiveToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.LiveToolStripMenuItem.Name = "LiveToolStripMenuItem"
        Me.LiveToolStripMenuItem.Size = New System.Drawing.Size(105, 24)
        Me.LiveToolStripMenuItem.Tag = "live"
        Me.LiveToolStripMenuItem.Text = "Live"
        '
        'IsCreatedForKidsToolStripMenuItem
        '
        Me.IsCreatedForKidsToolStripMenuItem.CheckOnClick = True
        Me.IsCreatedForKidsToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.IsCreatedForKidsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.YesToolStripMenuItem, Me.NoToolStripMenuItem})
        Me.IsCreatedForKidsToolStripMenuItem.Name = "IsCreatedForKidsToolStripMenuItem"
        Me.IsCreatedForKidsToolStripMenuItem.Size = New System.Drawing.Size(72, 24)
        Me.IsCreatedForKidsToolStripMenuItem.Text = "For &kids"
        '
        'YesToolStripMenuItem
        '
        Me.YesToolStripMenuItem.CheckOnClick = True
        Me.YesToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.YesToolStripMenuItem.Name = "YesToolStripMenuItem"
        Me.YesToolStripMenuItem.Size = New System.Drawing.Size(100, 24)
        Me.YesToolStripMenuItem.Tag = "true"
        Me.YesToolStripMenuItem.Text = "Yes"
        '
        'NoToolStripMenuItem
        '
        Me.NoToolStripMenuItem.CheckOnClick = True
        Me.NoToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NoToolStripMenuItem.Name = "NoToolStripMenuItem"
        Me.NoToolStripMenuItem.Size = New System.Drawing.Size(100, 24)
        Me.NoToolStripMenuItem.Tag = "false"
        Me.NoToolStripMenuItem.Text = "No"
        '
        'ExplicitToolStripMenuItem
        '
        Me.ExplicitToolStripMenuItem.CheckOnClick = True
        Me.ExplicitToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ExplicitToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.YesToolStripMenuItem1, Me.NoToolStripMenuItem1})
        Me.ExplicitToolStripMenuItem.Name = "ExplicitToolStripMenuItem"
        Me.ExplicitToolStripMenuItem.Size = New System.Drawing.Size(69, 24)
        Me.ExplicitToolStripMenuItem.Text = "E&xplicit"
        '
        'YesToolStripMenuItem1
        '
        Me.YesToolStripMenuItem1.CheckOnClick = True
        Me.YesToolStripMenuItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.YesToolStripMenuItem1.Name = "YesToolStripMenuItem1"
        Me.YesToolStripMenuItem1.Size = New System.Drawing.Size(100, 24)
        Me.YesToolStripMenuItem1.Tag = "true"
        Me.YesToolStripMenuItem1.Text = "Yes"
        '
        'NoToolStripMenuItem1
        '
        Me.NoToolStripMenuItem1.CheckOnClick = True
        Me.NoToolStripMenuItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NoToolStripMenuItem1.Name = "NoToolStripMenuItem1"
        Me.NoToolStripMenuItem1.Size = New System.Drawing.Size(100, 24)
        Me.NoToolStripMenuItem1.Tag = "false"
        Me.NoToolStripMenuItem1.Text = "No"
        '
        'AvailabilityToolStripMenuItem
        '
        Me.AvailabilityToolStripMenuItem.CheckOnClick = True
        Me.AvailabilityToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.AvailabilityToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.YesToolStripMenuItem2, Me.NoToolStripMenuItem2})
        Me.AvailabilityToolStripMenuItem.Name = "AvailabilityToolStripMenuItem"
        Me.AvailabilityToolStripMenuItem.Size = New System.Drawing.Size(95, 24)
        Me.AvailabilityToolStripMenuItem.Text = "&Availability"
        '
        'YesToolStripMenuItem2
        '
        Me.YesToolStripMenuItem2.CheckOnClick = True
        Me.YesToolStripMenuItem2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.YesToolStripMenuItem2.Name = "YesToolStripMenuItem2"
        Me.YesToolStripMenuItem2.Size = New System.Drawing.Size(100, 24)
        Me.YesToolStripMenuItem2.Tag = "true"
        Me.YesToolStripMenuItem2.Text = "Yes"
        '
        'NoToolStripMenuItem2
        '
        Me.NoToolStripMenuItem2.CheckOnClick = True
        Me.NoToolStripMenuItem2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NoToolStripMenuItem2.Name = "NoToolStripMenuItem2"
        Me.NoToolStripMenuItem2.Size = New System.Drawing.Size(100, 24)
        Me.NoToolStripMenuItem2.Tag = "false"
        Me.NoToolStripMenuItem2.Text = "No"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator1, Me.ToolStripLabel1, Me.LanguagesToolStripTextBox, Me.ToolStripSeparator2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 28)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(977, 27)
        Me.ToolStrip1.TabIndex = 7
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(109, 24)
        Me.ToolStripButton1.Text = "&What to watch"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(194, 24)
        Me.ToolStripLabel1.Text = "Language codes via comma"
        '
        'LanguagesToolStripTextBox
        '
        Me.LanguagesToolStripTextBox.Name = "LanguagesToolStripTextBox"
        Me.LanguagesToolStripTextBox.Size = New System.Drawing.Size(132, 27)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 27)
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripProgressBar1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 676)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(977, 25)
        Me.StatusStrip1.TabIndex = 8
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.IsLink = True
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(183, 20)
        Me.ToolStripStatusLabel1.Text = "Send a letter to the author"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(774, 20)
        Me.ToolStripStatusLabel2.Spring = True
        Me.ToolStripStatusLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripProgressBar1.AutoSize = False
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(200, 19)
        Me.ToolStripProgressBar1.Step = 30
        Me.ToolStripProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.ToolStripProgressBar1.Visible = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel4, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 55)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(977, 621)
        Me.TableLayoutPanel1.TabIndex = 9
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBox1, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Button1, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.FlowLayoutPanel1, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(971, 158)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(4, 0)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 29)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "&Search"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox1
        '
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1.Location = New System.Drawing.Point(64, 3)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(823, 22)
        Me.TextBox1.TabIndex = 2
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(893, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "&Go!"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel1
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.FlowLayoutPanel1, 3)
        Me.FlowLayoutPanel1.Controls.Add(Me.CheckBox1)
        Me.FlowLayoutPanel1.Controls.Add(Me.CheckBox2)
        Me.FlowLayoutPanel1.Controls.Add(Me.CheckBox3)
        Me.FlowLayoutPanel1.Controls.Add(Me.CheckBox4)
        Me.FlowLayoutPanel1.Controls.Add(Me.CheckBox5)
        Me.FlowLayoutPanel1.Controls.Add(Me.CheckBox6)
        Me.FlowLayoutPanel1.Controls.Add(Me.CheckBox7)
        Me.FlowLayoutPanel1.Controls.Add(Me.CheckBox8)
        Me.FlowLayoutPanel1.Controls.Add(Me.CheckBox9)
        Me.FlowLayoutPanel1.Controls.Add(Me.CheckBox10)
        Me.FlowLayoutPanel1.Controls.Add(Me.CheckBox11)
        Me.FlowLayoutPanel1.Controls.Add(Me.CheckBox12)
        Me.FlowLayoutPanel1.Controls.Add(Me.CheckBox14)
        Me.FlowLayoutPanel1.Controls.Add(Me.CheckBox13)
        Me.FlowLayoutPanel1.Controls.Add(Me.CheckBox15)
        Me.FlowLayoutPanel1.Controls.Add(Me.CheckBox16)
        Me.FlowLayoutPanel1.Controls.Add(Me.CheckBox17)
        Me.FlowLayoutPanel1.Controls.Add(Me.CheckBox18)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 32)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(965, 123)
        Me.FlowLayoutPanel1.TabIndex = 4
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(4, 4)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(60, 21)
        Me.CheckBox1.TabIndex = 9
        Me.CheckBox1.Tag = "360_degree"
        Me.CheckBox1.Text = "&360°"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(72, 4)
        Me.CheckBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(87, 21)
        Me.CheckBox2.TabIndex = 10
        Me.CheckBox2.Tag = "featured"
        Me.CheckBox2.Text = "&Featured"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(167, 4)
        Me.CheckBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(184, 21)
        Me.CheckBox3.TabIndex = 11
        Me.CheckBox3.Tag = "has_game"
        Me.CheckBox3.Text = "&Related to a video–game"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(359, 4)
        Me.CheckBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(50, 21)
        Me.CheckBox4.TabIndex = 12
        Me.CheckBox4.Tag = "hd"
        Me.CheckBox4.Text = "&HD"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(417, 4)
        Me.CheckBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(127, 21)
        Me.CheckBox5.TabIndex = 13
        Me.CheckBox5.Tag = "in_history"
        Me.CheckBox5.Text = "&In watch history"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(552, 4)
        Me.CheckBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(122, 21)
        Me.CheckBox6.TabIndex = 14
        Me.CheckBox6.Tag = "live"
        Me.CheckBox6.Text = "&Live streaming"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Location = New System.Drawing.Point(682, 4)
        Me.CheckBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(205, 21)
        Me.CheckBox7.TabIndex = 15
        Me.CheckBox7.Tag = "live_offair"
        Me.CheckBox7.Text = "&Off–air live streaming videos"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Location = New System.Drawing.Point(4, 33)
        Me.CheckBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(205, 21)
        Me.CheckBox8.TabIndex = 16
        Me.CheckBox8.Tag = "live_onair"
        Me.CheckBox8.Text = "O&n–air live streaming videos"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Location = New System.Drawing.Point(217, 33)
        Me.CheckBox9.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(229, 21)
        Me.CheckBox9.TabIndex = 17
        Me.CheckBox9.Tag = "live_upcoming"
        Me.CheckBox9.Text = "&Upcoming live streaming videos"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Location = New System.Drawing.Point(454, 33)
        Me.CheckBox10.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(192, 21)
        Me.CheckBox10.TabIndex = 18
        Me.CheckBox10.Tag = "no_live"
        Me.CheckBox10.Text = "Non–li&ve streaming videos"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Location = New System.Drawing.Point(654, 33)
        Me.CheckBox11.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(165, 21)
        Me.CheckBox11.TabIndex = 19
        Me.CheckBox11.Tag = "no_live_recording"
        Me.CheckBox11.Text = "Liv&e recording videos"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Location = New System.Drawing.Point(827, 33)
        Me.CheckBox12.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(106, 21)
        Me.CheckBox12.TabIndex = 20
        Me.CheckBox12.Tag = "no_premium"
        Me.CheckBox12.Text = "No &premium"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.Location = New System.Drawing.Point(4, 62)
        Me.CheckBox14.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(122, 21)
        Me.CheckBox14.TabIndex = 21
        Me.CheckBox14.Tag = "partner"
        Me.CheckBox14.Text = "Par&tner videos"
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Location = New System.Drawing.Point(134, 62)
        Me.CheckBox13.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(273, 21)
        Me.CheckBox13.TabIndex = 22
        Me.CheckBox13.Tag = "premium"
        Me.CheckBox13.Text = "Pre&mium SVOD && TVOD video content"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.Location = New System.Drawing.Point(415, 62)
        Me.CheckBox15.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(60, 21)
        Me.CheckBox15.TabIndex = 23
        Me.CheckBox15.Tag = "ugc"
        Me.CheckBox15.Text = "U&GC"
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.Location = New System.Drawing.Point(483, 62)
        Me.CheckBox16.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(165, 21)
        Me.CheckBox16.TabIndex = 24
        Me.CheckBox16.Tag = "ugc_partner"
        Me.CheckBox16.Text = "UGC or p&artner video"
        Me.CheckBox16.UseVisualStyleBackColor = True
        '
        'CheckBox17
        '
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.Location = New System.Drawing.Point(656, 62)
        Me.CheckBox17.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(173, 21)
        Me.CheckBox17.TabIndex = 25
        Me.CheckBox17.Tag = "verified"
        Me.CheckBox17.Text = "Verified partner videos"
        Me.CheckBox17.UseVisualStyleBackColor = True
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.Checked = True
        Me.CheckBox18.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox18.Location = New System.Drawing.Point(837, 62)
        Me.CheckBox18.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(101, 21)
        Me.CheckBox18.TabIndex = 26
        Me.CheckBox18.Tag = ""
        Me.CheckBox18.Text = "&Family filter"
        Me.CheckBox18.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label3, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBoxTags, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBoxUsers, 1, 1)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 167)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(971, 64)
        Me.TableLayoutPanel3.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label2.Location = New System.Drawing.Point(578, 0)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(183, 28)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Comma seprated list of tags"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoEllipsis = True
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label3.Location = New System.Drawing.Point(295, 28)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(466, 36)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Limit the result set to this comma seprated list of user identifiers or logins"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxTags
        '
        Me.TextBoxTags.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxTags.Location = New System.Drawing.Point(768, 3)
        Me.TextBoxTags.Name = "TextBoxTags"
        Me.TextBoxTags.Size = New System.Drawing.Size(200, 22)
        Me.TextBoxTags.TabIndex = 25
        '
        'TextBoxUsers
        '
        Me.TextBoxUsers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxUsers.Location = New System.Drawing.Point(768, 31)
        Me.TextBoxUsers.Name = "TextBoxUsers"
        Me.TextBoxUsers.Size = New System.Drawing.Size(200, 22)
        Me.TextBoxUsers.TabIndex = 26
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.ListView1, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label4, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBoxFilter, 1, 1)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 237)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(971, 381)
        Me.TableLayoutPanel4.TabIndex = 2
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeaderTitle, Me.ColumnHeaderUser, Me.ColumnHeaderChannel, Me.ColumnHeaderTags, Me.ColumnHeaderCreated, Me.ColumnHeaderUploaded, Me.ColumnHeaderLanguage, Me.ColumnHeaderDescription})
        Me.TableLayoutPanel4.SetColumnSpan(Me.ListView1, 2)
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(4, 4)
        Me.ListView1.Margin = New System.Windows.Forms.Padding(4)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.ShowItemToolTips = True
        Me.ListView1.Size = New System.Drawing.Size(963, 345)
        Me.ListView1.TabIndex = 4
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeaderTitle
        '
        Me.ColumnHeaderTitle.Text = "Title"
        Me.ColumnHeaderTitle.Width = 350
        '
        'ColumnHeaderUser
        '
        Me.ColumnHeaderUser.Text = "User"
        Me.ColumnHeaderUser.Width = 100
        '
        'ColumnHeaderChannel
        '
        Me.ColumnHeaderChannel.Text = "Channel"
        Me.ColumnHeaderChannel.Width = 75
        '
        'ColumnHeaderTags
        '
        Me.ColumnHeaderTags.Text = "Tags"
        '
        'ColumnHeaderCreated
        '
        Me.ColumnHeaderCreated.Text = "Created"
        Me.ColumnHeaderCreated.Width = 70
        '
        'ColumnHeaderUploaded
        '
        Me.ColumnHeaderUploaded.Text = "Uploaded"
        Me.ColumnHeaderUploaded.Width = 70
        '
        'ColumnHeaderLanguage
        '
        Me.ColumnHeaderLanguage.Text = "Language"
        Me.ColumnHeaderLanguage.Width = 80
        '
        'ColumnHeaderDescription
        '
        Me.ColumnHeaderDescription.Text = "Description"
        Me.ColumnHeaderDescription.Width = 150
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(3, 353)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 28)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Search in found"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBoxFilter
        '
        Me.TextBoxFilter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxFilter.Location = New System.Drawing.Point(117, 356)
        Me.TextBoxFilter.Name = "TextBoxFilter"
        Me.TextBoxFilter.Size = New System.Drawing.Size(851, 22)
        Me.TextBoxFilter.TabIndex = 1
        '
        'Form1
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(977, 701)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "Advanced Dailymotion search"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ChannelsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SortToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VisitedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VisitedHourToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VisitedTodayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VisitedWeekToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VisitedMonthToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RelevanceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RandomToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TrendingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OldToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LiveAuduienceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LeastVisitedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LiveAiringTimeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IdAscToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VodToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LiveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IsCreatedForKidsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents YesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExplicitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents YesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AvailabilityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents YesToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NoToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents LanguagesToolStripTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxTags As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxUsers As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeaderTitle As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderUser As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderChannel As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderTags As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderCreated As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderUploaded As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderLanguage As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderDescription As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBoxFilter As System.Windows.Forms.TextBox

End Class
