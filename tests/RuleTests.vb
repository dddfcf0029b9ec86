Imports AnalogClock

''' <summary>The rules the jobs rest on: what LoadXml does with saved values it cannot use, and the
''' single-instance check.</summary>
Public Class RuleTests

    <Fact>
    Public Sub OutOfRangeSavedValuesFallBack()
        ' The before action saves a value for each setting that the form cannot use; the body
        ' checks that each one falls back to its default value and menu tick.
        Clock.Test(Sub(c)
                       Assert.Equal(1.0, c.Form.Opacity)
                       Assert.Equal(0, c.Get("ShowOpacity"))
                       Assert.True(c.Ticked("cmdSkeletonNoing"))
                       Assert.Equal(0, c.Get("ClockSizeDiffer"))
                       Assert.Equal(New Size(400, 400), c.Form.Size)
                       Assert.True(c.Ticked("Csize40"))
                       Assert.Equal(0, c.Get("ShowFix"))
                       Assert.True(c.Ticked("cmdShowFixOff"))
                       Assert.Equal(1, c.Get("ClockDesignInfo"))
                       Assert.True(c.Ticked("cmdDesignInfoDf"))
                       Assert.Equal(0, c.Get("ClockDesignSecond"))
                       Assert.True(c.Ticked("cmdDesignSecondDf"))
                       Assert.Equal(0, c.Get("ClockDesignHandMotionH"))
                       Assert.True(c.Ticked("cmdDesignHandMotionHFullA"))
                       Assert.Equal(0, c.Get("ClockDesignHandMotionM"))
                       Assert.True(c.Ticked("cmdDesignHandMotionMFullA"))
                       Assert.Equal(2, c.Get("MomentErase"))
                       ' A saved MomentErase of 0 falls back to 2, the value that cmdMomentDelOn
                       ' stands for.
                       Assert.True(c.Ticked("cmdMomentDelOn"))
                       Assert.True(c.Item("cmdMomentDelTime").Enabled)
                       ' Times over an hour are capped at one hour; others off the menu are kept unticked.
                       Assert.Equal(3600000, c.Get("MomentEraseTimeDoubleClick"))
                       ' 2000 ms is kept as it is, though no item on the control-move time submenu
                       ' matches it.
                       Assert.Equal(2000, c.Get("MomentEraseTimeCtrlMove"))
                       ' Neither time submenu may tick any item, since neither stored time matches
                       ' one.
                       Assert.DoesNotContain(c.Item("cmdMomentDelTimeDbl").MenuItems.Cast(Of MenuItem).Concat(
                                             c.Item("cmdMomentDelTimeCtrl").MenuItems.Cast(Of MenuItem)), Function(m) m.Checked)
                       Assert.Empty(c.Shown)
                   End Sub,
                   Sub()
                       Dim s = Clock.Defaults()
                       ' Each value here lies outside the set that LoadXml is expected to accept
                       ' for its field, for example a size difference of 30 or a dial design of 0.
                       s.ShowOpacity = 7 : s.ClockSizeDiffer = 30 : s.ShowFix = 9 : s.ClockDesignInfo = 0 : s.ClockDesignSecond = 1
                       s.ClockDesignHandMotionH = 2 : s.ClockDesignHandMotionM = 2 : s.MomentErase = 0
                       s.MomentEraseTimeDoubleClick = 5000000 : s.MomentEraseTimeCtrlMove = 2000
                       Call New clsXml().SetXmlFile(s)
                   End Sub)
    End Sub

    <Fact>
    Public Sub CustomThemeWithoutItsFileDrawsDefaultColours()
        Clock.Test(Sub(c)
                       ' The settings ask for the custom theme, but Test deleted its file, so
                       ' exactly one message box is expected.
                       Assert.Contains("オリジナルテーマ色の設定ファイルが存在していません。", c.Shown.Single())
                       Assert.Equal(Color.DarkOrange, c.Get("clrClock"))
                       ' The custom theme stays chosen in the menu and in ClockColorCustom, while
                       ' the clock is drawn in the default colours.
                       Assert.True(c.Ticked("cmdColorCustom"))
                       Assert.True(CBool(c.Get("ClockColorCustom")))
                   End Sub,
                   Sub()
                       Dim s = Clock.Defaults()
                       s.ClockColorDefault = False : s.ClockColorCustom = True
                       Call New clsXml().SetXmlFile(s)
                   End Sub)
    End Sub

    <Fact>
    Public Sub SecondClockIsWarned()
        Clock.Test(Sub(c)
                       ' The running clock's mutex, read through the shared reflection field;
                       ' disposing it below releases the first instance's handle.
                       Dim first = CType(Clock.Mutex.GetValue(Nothing), IDisposable)
                       ' A second Form1 in the same process meets the mutex that is already held
                       ' and is expected to warn.
                       Dim second As New Form1()
                       second.Show()
                       ' The pump gives the answerer timer time to record and close the warning
                       ' box.
                       c.Pump(300)
                       first.Dispose()
                       ' First takes the earliest box that was recorded, which must be the warning
                       ' that the clock is already running.
                       Assert.Contains("Designer's Analogue Clock は既に起動しています。", c.Shown.First())
                   End Sub)
    End Sub

End Class
