Imports AnalogClock

''' <summary>One short test for each job of the clock's menus, driven as a user drives it.</summary>
Public Class JobTests

    ''' <summary>
    ''' The eight colour-theme menu items; tests check that exactly one of them, or none, carries a
    ''' tick after a colour choice, since a single part colour is expected to untick every theme.
    ''' </summary>
    Private Shared ReadOnly Themes As String() = {"cmdColorDefault", "cmdColorBkDiamond", "cmdColorMtCrystal", "cmdColorDeepForest",
        "cmdColorClassicYellow", "cmdColorOceanBlue", "cmdColorSweetPink", "cmdColorCustom"}

    ''' <summary>
    ''' Builds a one-click left-button mouse event at (x, y) with no wheel delta, for raising
    ''' mouse-down and mouse-move on the picture box or the tray icon.
    ''' </summary>
    Private Shared Function Left(x As Integer, y As Integer) As MouseEventArgs
        Return New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)
    End Function

    <Fact>
    Public Sub StartsWithDefaultsAndDrawsTheClock()
        ' Test deletes both settings files before starting, so this run sees the clock as it
        ' starts with nothing saved.
        Clock.Test(Sub(c)
                       Assert.True(c.Form.TopMost)
                       Assert.Equal(1.0, c.Form.Opacity)
                       Assert.Equal(1, c.Get("ClockDesignInfo"))
                       Assert.True(c.Ticked("cmdDesignInfoDf"))
                       ' With no saved size the form is expected at 400 by 400, which the pixel
                       ' coordinates used in later tests assume.
                       Assert.Equal(New Size(400, 400), c.Form.Size)
                       Assert.Equal(1, c.Get("MomentErase"))
                       Assert.True(c.Ticked("cmdMomentDelInTask"))
                       Assert.True(c.Ticked("cmdColorDefault"))
                       ' RingColour samples the ring at 45 degrees. For the 400-pixel picture box
                       ' the radius is (400 - 40) \ 2 = 180 and the point is (200 + 127, 200 -
                       ' 127) = (327, 73), where the default theme's ring is DarkOrange.
                       Assert.True(Clock.Same(Color.DarkOrange, c.RingColour()))
                       ' A clean start must raise no message box at all, since Test's answerer
                       ' records every one it closes.
                       Assert.Empty(c.Shown)
                   End Sub)
    End Sub

    <Fact>
    Public Sub StartsWithTheSavedSettings()
        ' The before action writes a full settings record, and this body checks that each saved
        ' value shows up on the form and in the menu ticks.
        Clock.Test(Sub(c)
                       Assert.False(c.Form.TopMost)
                       ' A saved ShowOpacity of 3 is expected to give 0.45 opacity, the same value
                       ' the translucency menu item sets.
                       Assert.Equal(0.45, c.Form.Opacity)
                       Assert.True(c.Ticked("cmdSkeletonLight"))
                       ' A saved ClockSizeDiffer of 100 is expected to give 300 by 300, 400 less
                       ' 100.
                       Assert.Equal(New Size(300, 300), c.Form.Size)
                       Assert.True(c.Ticked("cmdDesignInfoCh"))
                       Assert.True(c.Ticked("cmdColorClockGo"))
                       Assert.True(c.Ticked("cmdColorInfoGr"))
                       Assert.True(c.Ticked("cmdColorSecondRe"))
                       ' ClockColorDefault is saved as False with per-part colours, so no theme
                       ' item may carry a tick.
                       Assert.DoesNotContain(Themes, Function(t) c.Ticked(t))
                       Assert.True(c.Ticked("cmdMomentDelAni"))
                       Assert.True(c.Item("cmdMomentDelTime").Enabled)
                       Assert.True(CType(c.Get("DesiNotifyIcon"), NotifyIcon).Visible)
                       Assert.True(c.Ticked("cmdXmlAutoSave"))
                       ' The ring is drawn in the saved ClockColor, so the sample point reads
                       ' Gold.
                       Assert.True(Clock.Same(Color.Gold, c.RingColour()))
                       Assert.Empty(c.Shown)
                   End Sub,
                   Sub()
                       ' Starts from Defaults so every field not set below keeps the value the
                       ' program saves by default.
                       Dim s = Clock.Defaults()
                       s.ShowTopMost = False : s.ShowOpacity = 3 : s.ClockSizeDiffer = 100 : s.ClockDesignInfo = 5
                       s.ClockColorDefault = False : s.ClockColor = "Gold" : s.ClockBackColor = "Pink" : s.ClockBackClrColor = "White"
                       s.TimeInfoColor = "LimeGreen" : s.HourColor = "Black" : s.HourOutColor = "White"
                       s.MinuteColor = "Black" : s.MinuteOutColor = "White" : s.SecondColor = "Red"
                       s.MomentErase = 3 : s.ShowTaskBarIcon = True : s.XMLAutoSave = True
                       ' SetXmlFile writes AnalogClock.xml next to the executable before Form1 is
                       ' built, so the form loads this record at startup.
                       Call New clsXml().SetXmlFile(s)
                   End Sub)
    End Sub

    <Fact>
    Public Sub StartsWithDefaultsWhenTheSettingsCannotBeRead()
        Clock.Test(Sub(c)
                       ' The truncated XML must give exactly one message box, and Single also
                       ' fails if there are two.
                       Assert.Contains("設定ファイルの読込にエラーが発生しました。", c.Shown.Single())
                       Assert.True(c.Form.TopMost)
                       Assert.Equal(1.0, c.Form.Opacity)
                       Assert.True(c.Ticked("cmdDesignInfoDf"))
                       Assert.True(c.Ticked("cmdColorDefault"))
                   End Sub,
                   Sub() File.WriteAllText(Clock.SettingsFile, "<clsXmlItem><ShowOpacity>two"))
    End Sub

    <Fact>
    Public Sub AlwaysOnTopToggles()
        Clock.Test(Sub(c)
                       ' Each click of cmdForeFront toggles TopMost and its tick together;
                       ' starting from the default of True, two clicks return to it.
                       c.Click("cmdForeFront")
                       Assert.False(c.Form.TopMost)
                       Assert.False(c.Ticked("cmdForeFront"))
                       c.Click("cmdForeFront")
                       Assert.True(c.Form.TopMost)
                       Assert.True(c.Ticked("cmdForeFront"))
                   End Sub)
    End Sub

    <Fact>
    Public Sub TranslucencySetsOpacity()
        Clock.Test(Sub(c)
                       ' cmdSkeletonLight sets 0.45 opacity, and the tick moves off
                       ' cmdSkeletonNoing, the item ticked for full opacity.
                       c.Click("cmdSkeletonLight")
                       Assert.Equal(0.45, c.Form.Opacity)
                       Assert.True(c.Ticked("cmdSkeletonLight"))
                       Assert.False(c.Ticked("cmdSkeletonNoing"))
                   End Sub)
    End Sub

    <Fact>
    Public Sub DialDesignsDraw()
        Clock.Test(Sub(c)
                       ' Each tuple pairs a dial menu item with the ClockDesignInfo value it is
                       ' expected to store, 4 through 8; the default dial is 1.
                       For Each dial In {("cmdDesignInfoNum", 4), ("cmdDesignInfoCh", 5), ("cmdDesignInfoStar", 6), ("cmdDesignInfoZod", 7), ("cmdDesignInfoNo", 8)}
                           c.Click(dial.Item1)
                           Assert.Equal(dial.Item2, c.Get("ClockDesignInfo"))
                           Assert.True(c.Ticked(dial.Item1))
                           Assert.False(c.Ticked("cmdDesignInfoDf"))
                           ' Changing the dial must not change the ring colour at the 45-degree
                           ' point, which lies between dial marks.
                           Assert.True(Clock.Same(Color.DarkOrange, c.RingColour()))
                       Next
                       ' With no dial design the 12 o'clock mark inside the ring is gone.
                       Assert.True(Clock.Same(Color.White, c.Screen().GetPixel(200, 38)))
                       Assert.Empty(c.Shown)
                       ' Drawing all five designs must neither raise a message nor close the form.
                       Assert.False(c.Form.IsDisposed)
                   End Sub)
    End Sub

    <Fact>
    Public Sub DigitalHourHandAsksFirst()
        Clock.Test(Sub(c)
                       ' The answer is queued before the click, because the answerer timer closes
                       ' the box while the click is still waiting on it.
                       c.Answer(DialogResult.Cancel)
                       c.Click("cmdDesignHandMotionHDig")
                       Assert.Contains("時針をデジタル風に設定すると", c.Shown.Single())
                       ' A Cancel answer must leave the hour-hand motion at 0 with the
                       ' full-analogue item still ticked.
                       Assert.Equal(0, c.Get("ClockDesignHandMotionH"))
                       Assert.True(c.Ticked("cmdDesignHandMotionHFullA"))
                       c.Answer(DialogResult.OK)
                       c.Click("cmdDesignHandMotionHDig")
                       Assert.Equal(1, c.Get("ClockDesignHandMotionH"))
                       Assert.True(c.Ticked("cmdDesignHandMotionHDig"))
                       Assert.False(c.Ticked("cmdDesignHandMotionHFullA"))
                       c.Click("cmdDesignHandMotionMDig")
                       ' The count stays at 2, so switching the minute hand to digital raises no
                       ' confirmation of its own.
                       Assert.Equal(2, c.Shown.Count)
                       Assert.Equal(1, c.Get("ClockDesignHandMotionM"))
                       Assert.True(c.Ticked("cmdDesignHandMotionMDig"))
                   End Sub)
    End Sub

    <Fact>
    Public Sub SecondHandOffAndOn()
        Clock.Test(Sub(c)
                       ' The second hand's hub covers the centre; without it the minute hand's hub does.
                       Assert.True(Clock.Same(Color.Red, c.Screen().GetPixel(200, 200)))
                       ' Choosing no second hand is expected to store 99 in ClockDesignSecond
                       ' rather than another small number.
                       c.Click("cmdDesignSecondNo")
                       Assert.Equal(99, c.Get("ClockDesignSecond"))
                       Assert.True(c.Ticked("cmdDesignSecondNo"))
                       ' With the second hand gone, the centre pixel changes from Red to
                       ' MidnightBlue.
                       Assert.True(Clock.Same(Color.MidnightBlue, c.Screen().GetPixel(200, 200)))
                       c.Click("cmdDesignSecondDf")
                       Assert.Equal(0, c.Get("ClockDesignSecond"))
                       Assert.True(c.Ticked("cmdDesignSecondDf"))
                       Assert.False(c.Ticked("cmdDesignSecondNo"))
                   End Sub)
    End Sub

    <Fact>
    Public Sub ColourThemeSetsAllNineColours()
        Clock.Test(Sub(c)
                       ' Clicking a theme is expected to set all nine colour fields at once; the
                       ' tuples list each field with the colour the theme gives it.
                       c.Click("cmdColorOceanBlue")
                       For Each part In {("clrClock", Color.DeepSkyBlue), ("clrClockBack", Color.LightBlue), ("clrClockClrBack", Color.White),
                                         ("clrTimeInfoOther", Color.DeepSkyBlue), ("clrHour", Color.Aqua), ("clrHourOut", Color.DodgerBlue),
                                         ("clrMinute", Color.Aqua), ("clrMinuteOut", Color.DodgerBlue), ("clrSecond", Color.RoyalBlue)}
                           Assert.Equal(part.Item2, c.Get(part.Item1))
                       Next
                       ' Only the chosen theme is ticked; Where must return exactly that one name.
                       Assert.Equal({"cmdColorOceanBlue"}, Themes.Where(Function(t) c.Ticked(t)))
                       Assert.True(Clock.Same(Color.DeepSkyBlue, c.RingColour()))
                   End Sub)
    End Sub

    <Fact>
    Public Sub PartColourClearsTheTheme()
        Clock.Test(Sub(c)
                       ' Setting one part colour is expected to clear ClockColorDefault and untick
                       ' every theme while the part item itself stays ticked.
                       c.Click("cmdColorClockGo")
                       Assert.Equal(Color.Gold, c.Get("clrClock"))
                       Assert.True(c.Ticked("cmdColorClockGo"))
                       Assert.DoesNotContain(Themes, Function(t) c.Ticked(t))
                       Assert.False(CBool(c.Get("ClockColorDefault")))
                       Assert.True(Clock.Same(Color.Gold, c.RingColour()))
                   End Sub)
    End Sub

    <Fact>
    Public Sub OriginalThemeIsSavedAndApplied()
        Clock.Test(Sub(c)
                       ' The custom theme's file was deleted by Test, so choosing it raises one
                       ' message and the clock stays on the default theme.
                       c.Click("cmdColorCustom")
                       Assert.Contains("オリジナルテーマ色の設定ファイルが存在していません。", c.Shown.Single())
                       Assert.True(c.Ticked("cmdColorDefault"))
                       Assert.False(c.Ticked("cmdColorCustom"))

                       c.Click("cmdColorClockGo")
                       ' Yes is queued for the box that cmdColorCustomSave is expected to raise
                       ' before it writes the file.
                       c.Answer(DialogResult.Yes)
                       c.Click("cmdColorCustomSave")
                       Dim saved = New clsXml().GetColorSettingFile()
                       ' The saved set holds the Gold clock colour set just before, with the
                       ' default theme's colours for the other eight parts.
                       Assert.Equal({"Gold", "LightSkyBlue", "White", "LimeGreen", "MidnightBlue", "DarkOrange", "MidnightBlue", "DarkOrange", "Red"},
                                    {saved.ClockColor, saved.ClockBackColor, saved.ClockBackClrColor, saved.TimeInfoColor, saved.HourColor,
                                     saved.HourOutColor, saved.MinuteColor, saved.MinuteOutColor, saved.SecondColor})

                       ' Switching to another theme first proves that the later cmdColorCustom
                       ' really reloads the saved colours rather than keeping the current ones.
                       c.Click("cmdColorBkDiamond")
                       c.Click("cmdColorCustom")
                       Assert.Equal(Color.Gold, c.Get("clrClock"))
                       Assert.Equal(Color.LightSkyBlue, c.Get("clrClockBack"))
                       Assert.Equal({"cmdColorCustom"}, Themes.Where(Function(t) c.Ticked(t)))
                   End Sub)
    End Sub

    <Fact>
    Public Sub SmallerSizeKeepsTheCentre()
        Clock.Test(Sub(c)
                       ' The centre is taken while the form is 400 by 400, so it lies 200 pixels
                       ' in from the form's top-left corner.
                       Dim centre = New Point(c.Form.Left + 200, c.Form.Top + 200)
                       c.Click("Csize30")
                       Assert.Equal(New Size(300, 300), c.Form.Size)
                       Assert.Equal(New Size(300, 300), c.Pic.Size)
                       ' Shrinking to 300 must keep the centre, so the form moves 50 pixels right
                       ' and down: Left + 150 after equals Left + 200 before.
                       Assert.Equal(centre, New Point(c.Form.Left + 150, c.Form.Top + 150))
                       Assert.True(c.Ticked("Csize30"))
                       Assert.False(c.Ticked("Csize40"))
                   End Sub)
    End Sub

    <Fact>
    Public Sub CornerPinsAndFreePositionDrags()
        Clock.Test(Sub(c)
                       c.Click("cmdShowFixRightDown")
                       Dim screen = System.Windows.Forms.Screen.PrimaryScreen.Bounds
                       ' The expected location for the bottom-right pin is computed from the
                       ' primary screen's full bounds and the 400-pixel form size.
                       Dim corner = New Point(screen.Width - 400 + 17, screen.Height - 400 + 17)
                       Assert.Equal(corner, c.Form.Location)
                       ' A drag from (100, 100) to (60, 70) would move the form by (-40, -30), but
                       ' while pinned its location must not change.
                       c.Raise(c.Pic, "OnMouseDown", Left(100, 100))
                       c.Raise(c.Pic, "OnMouseMove", Left(60, 70))
                       Assert.Equal(corner, c.Form.Location)

                       c.Click("cmdShowFixOff")
                       Assert.True(c.Ticked("cmdShowFixOff"))
                       c.Raise(c.Pic, "OnMouseDown", Left(100, 100))
                       c.Raise(c.Pic, "OnMouseMove", Left(60, 70))
                       ' With pinning off, the same drag moves the form by exactly the mouse
                       ' offset: 40 left and 30 up.
                       Assert.Equal(New Point(corner.X - 40, corner.Y - 30), c.Form.Location)
                   End Sub)
    End Sub

    <Fact>
    Public Sub FaceOffAndOn()
        Clock.Test(Sub(c)
                       ' BlackPixels disposes the bitmap it counts, so each call is given a fresh
                       ' capture from Screen.
                       Assert.NotEqual(0, BlackPixels(c.Screen()))
                       c.Click("cmdShowFaceOff")
                       Assert.False(CBool(c.Get("ShowClockFace")))
                       Assert.True(c.Ticked("cmdShowFaceOff"))
                       ' With the face hidden, no pixel of the capture is pure black.
                       Assert.Equal(0, BlackPixels(c.Screen()))
                       c.Click("cmdShowFaceOn")
                       Assert.True(c.Ticked("cmdShowFaceOn"))
                       Assert.False(c.Ticked("cmdShowFaceOff"))
                       Assert.NotEqual(0, BlackPixels(c.Screen()))
                   End Sub)
    End Sub

    ''' <summary>The default theme draws only the face in pure black.</summary>
    Private Shared Function BlackPixels(b As Bitmap) As Integer
        ' Counts every pixel whose ARGB equals pure black, scanning the whole bitmap.
        Dim n = 0
        For x = 0 To b.Width - 1
            For y = 0 To b.Height - 1
                If b.GetPixel(x, y).ToArgb() = Color.Black.ToArgb() Then n += 1
            Next
        Next
        ' Disposes the bitmap it was given, so callers pass a capture they will not use again.
        b.Dispose()
        Return n
    End Function

    <Fact>
    Public Sub QuickHideModesAndTriggers()
        Clock.Test(Sub(c)
                       Dim icon = CType(c.Get("DesiNotifyIcon"), NotifyIcon)
                       ' Under the default MomentErase of 1, a double-click on the picture box
                       ' hides the form and shows the tray icon.
                       c.Raise(c.Pic, "OnDoubleClick", EventArgs.Empty)
                       Assert.False(c.Form.Visible)
                       Assert.True(icon.Visible)
                       ' Shown again by hand so that the next mode starts from a visible clock.
                       c.Form.Show()

                       ' cmdMomentDelOn together with cmdMomentDelTimeDbl01 selects a timed hide,
                       ' and the time submenu becomes enabled.
                       c.Click("cmdMomentDelOn")
                       c.Click("cmdMomentDelTimeDbl01")
                       Assert.True(c.Item("cmdMomentDelTime").Enabled)
                       Dim seen As New List(Of Boolean)
                       ' Records each Visible change, so the test can check the order in which the
                       ' form hides and comes back.
                       AddHandler c.Form.VisibleChanged, Sub() seen.Add(c.Form.Visible)
                       Dim watch = Stopwatch.StartNew()
                       c.Raise(c.Pic, "OnDoubleClick", EventArgs.Empty)
                       ' The Raise call returns only after the form has hidden and reappeared, so
                       ' its duration must fall between one and five seconds.
                       Assert.InRange(watch.ElapsedMilliseconds, 1000, 5000)
                       ' The form must have gone invisible once and then come back once, in that
                       ' order.
                       Assert.Equal({False, True}, seen)

                       c.Click("cmdMomentDelDbl")
                       ' cmdMomentDelDbl toggles the double-click trigger off, so the next
                       ' double-click must add nothing to seen.
                       Assert.False(c.Ticked("cmdMomentDelDbl"))
                       c.Raise(c.Pic, "OnDoubleClick", EventArgs.Empty)
                       Assert.Equal(2, seen.Count)

                       c.Click("cmdMomentDelOff")
                       ' With quick hide turned off, the trigger items and the time submenu are
                       ' all disabled.
                       Assert.False(c.Item("cmdMomentDelDbl").Enabled)
                       Assert.False(c.Item("cmdMomentDelCtrl").Enabled)
                       Assert.False(c.Item("cmdMomentDelTime").Enabled)
                   End Sub)
    End Sub

    <Fact>
    Public Sub TrayIconShowsRestoresAndEnds()
        Clock.Test(Sub(c)
                       Dim icon = CType(c.Get("DesiNotifyIcon"), NotifyIcon)
                       ' cmdTaskBarIcon toggles the tray icon's visibility and its own tick
                       ' together.
                       c.Click("cmdTaskBarIcon")
                       Assert.True(icon.Visible)
                       Assert.True(c.Ticked("cmdTaskBarIcon"))
                       c.Click("cmdTaskBarIcon")
                       Assert.False(icon.Visible)

                       c.Raise(c.Pic, "OnDoubleClick", EventArgs.Empty)
                       Assert.False(c.Form.Visible)
                       ' A mouse-down on the tray icon restores the hidden form and hides the icon
                       ' again.
                       c.Raise(icon, "OnMouseDown", Left(0, 0))
                       Assert.True(c.Form.Visible)
                       Assert.False(icon.Visible)

                       ' The tray menu's end item closes and disposes the form.
                       c.Item("NotifyCmdEnd").PerformClick()
                       Assert.True(c.Form.IsDisposed)
                   End Sub)
    End Sub

    <Fact>
    Public Sub SettingsAreSavedAndLoaded()
        Clock.Test(Sub(c)
                       ' The first round changes nearly every setting away from its default;
                       ' toggles such as cmdForeFront, cmdMomentDelCtrl and cmdTaskBarIcon are
                       ' clicked again in the second round to flip them back. The round ends with
                       ' cmdXmlSave.
                       For Each item In {"cmdForeFront", "cmdSkeletonNormal", "Csize25", "cmdShowFixOn", "cmdShowFaceOff", "cmdDesignInfoZod",
                                         "cmdDesignSecondNo", "cmdDesignHandMotionMDig", "cmdColorSweetPink", "cmdMomentDelAni", "cmdMomentDelCtrl",
                                         "cmdMomentDelTimeDbl30", "cmdMomentDelTimeCtrl60", "cmdTaskBarIcon", "cmdXmlAutoSave", "cmdXmlSave"}
                           c.Click(item)
                       Next
                       ' Of all the clicks in the first round, only the save raises a message box.
                       Assert.Contains("現在の設定をファイルに保存しました。", c.Shown.Single())
                       Dim saved = File.ReadAllText(Clock.SettingsFile)

                       ' The second round sets each choice back, then cmdXmlLoad must restore
                       ' everything from the file written in the first round.
                       For Each item In {"cmdForeFront", "cmdSkeletonNoing", "Csize40", "cmdShowFixOff", "cmdShowFaceOn", "cmdDesignInfoDf",
                                         "cmdDesignSecondDf", "cmdDesignHandMotionMFullA", "cmdColorDefault", "cmdMomentDelInTask", "cmdMomentDelCtrl",
                                         "cmdMomentDelTimeDbl01", "cmdMomentDelTimeCtrl01", "cmdTaskBarIcon", "cmdXmlLoad"}
                           c.Click(item)
                       Next
                       Assert.False(c.Form.TopMost)
                       ' cmdSkeletonNormal was saved, so after the load the opacity is 0.65.
                       Assert.Equal(0.65, c.Form.Opacity)
                       Assert.Equal(New Size(250, 250), c.Form.Size)
                       Assert.True(c.Ticked("cmdColorSweetPink"))
                       c.Click("cmdXmlSave")
                       ' Saving again must reproduce the file byte for byte, proving that the load
                       ' restored every saved setting.
                       Assert.Equal(saved, File.ReadAllText(Clock.SettingsFile))

                       File.Delete(Clock.SettingsFile)
                       c.Click("cmdSkeletonLight")
                       ' Loading with no file reports it and leaves the current settings, so the
                       ' opacity set just before stays.
                       c.Click("cmdXmlLoad")
                       Assert.Contains("設定ファイルが存在していません。", c.Shown.Last())
                       Assert.Equal(0.45, c.Form.Opacity)
                   End Sub)
    End Sub

    <Fact>
    Public Sub AutoSaveOffOffersToSaveAndQuitSaves()
        Clock.Test(Sub(c)
                       ' Turning auto-save on must not write the file by itself.
                       c.Click("cmdXmlAutoSave")
                       Assert.True(c.Ticked("cmdXmlAutoSave"))
                       Assert.False(File.Exists(Clock.SettingsFile))
                       ' Yes is queued for the box that turning auto-save off is expected to
                       ' raise, offering to save.
                       c.Answer(DialogResult.Yes)
                       c.Click("cmdXmlAutoSave")
                       Assert.False(c.Ticked("cmdXmlAutoSave"))
                       ' The save made on that Yes already records auto-save as off.
                       Assert.False(New clsXml().GetXmlFile().XMLAutoSave)

                       File.Delete(Clock.SettingsFile)
                       c.Click("cmdXmlAutoSave")
                       c.Click("cmdSkeletonStrong")
                       ' With auto-save on, quitting writes the settings, including the opacity
                       ' index 1 that cmdSkeletonStrong set.
                       c.Click("cmdQuit")
                       Assert.True(c.Form.IsDisposed)
                       Dim saved = New clsXml().GetXmlFile()
                       Assert.True(saved.XMLAutoSave)
                       Assert.Equal(1, saved.ShowOpacity)
                   End Sub)
    End Sub

    <Fact>
    Public Sub HomepageFailureIsReportedAndTheClockStays()
        Clock.Test(Sub(c)
                       c.Click("cmdHomepage")
                       ' The failure is reported in one message box, and the form stays open and
                       ' visible.
                       Assert.Contains("予期せぬエラーが発生しました。", c.Shown.Single())
                       Assert.False(c.Form.IsDisposed)
                       Assert.True(c.Form.Visible)
                   End Sub)
    End Sub

    <Fact>
    Public Sub VersionIsShown()
        Clock.Test(Sub(c)
                       c.Click("cmdVersion")
                       Assert.Contains("Version 1.3.0.0", c.Shown.Single())
                   End Sub)
    End Sub

    <Fact>
    Public Sub QuitClosesTheClock()
        Clock.Test(Sub(c)
                       ' Auto-save is off by default, so quitting must leave no settings file
                       ' behind.
                       c.Click("cmdQuit")
                       Assert.True(c.Form.IsDisposed)
                       Assert.False(File.Exists(Clock.SettingsFile))
                   End Sub)
    End Sub

End Class
