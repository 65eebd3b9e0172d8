Imports System.Globalization
Imports Mohid_Base

Namespace PelleDex.Tests

    ''' <summary>
    ''' The shared pieces (ColorScale, ReadFile) and the screens that have no place in this version.
    ''' </summary>
    Public Class BaseTests

        ''' <summary>
        ''' Runs action; the first visible form that fits (a modal dialog the action opens) is handed
        ''' to answer, which must close it.
        ''' </summary>
        Private Shared Sub OnDialog(ByVal fits As Func(Of Form, Boolean), ByVal answer As Action(Of Form), ByVal action As Action)
            ' The timer fires on the UI thread every 50 ms. While action sits in a modal dialog's
            ' ShowDialog, that dialog's message loop keeps dispatching Tick, so answer runs while
            ' the dialog is up.
            Dim timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       ' A copy of OpenForms is walked, since answer may close
                                       ' forms and so change the collection.
                                       For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                           If f.Visible AndAlso fits(f) Then
                                               ' Stopped before answer is called, so a dialog that
                                               ' answer leaves open, or a second match, is not
                                               ' handled twice.
                                               timer.Stop()
                                               answer(f)
                                               Exit For
                                           End If
                                       Next
                                   End Sub
            timer.Start()
            Try
                action()
            Finally
                ' Stopped and disposed even when action throws, so forms from a later test are
                ' never handed to this answer.
                timer.Stop()
                timer.Dispose()
            End Try
        End Sub

        ''' <summary>
        ''' Invariant culture and two decimals keep the expected strings independent of the
        ''' machine's decimal sign and of float rounding.
        ''' </summary>
        Private Shared Function Rgb(ByVal c As OpenGLColor) As String
            Return String.Format(CultureInfo.InvariantCulture, "{0:0.00} {1:0.00} {2:0.00} {3:0.00}", c.R, c.G, c.B, c.A)
        End Function

        <Fact>
        Public Sub ColorScale_GivesTheColoursOfItsSettings()
            Dim Layer As New DataItems
            Dim Scale As ColorScale = Layer.DlgColorScale
            Scale.MinValue.Value = 10
            Scale.MaxValue.Value = 20
            ' With the range 10 to 20, 15 sits halfway, so red and blue are 0.5 each. -5 is below
            ' the minimum and gives pure blue; 99 is above the maximum and gives pure red.
            Assert.Equal("0.50 0.00 0.50 1.00", Rgb(Scale.GetColor(15)))
            Assert.Equal("0.00 0.00 1.00 1.00", Rgb(Scale.GetColor(-5)))
            Assert.Equal("1.00 0.00 0.00 1.00", Rgb(Scale.GetColor(99)))
            Scale.RadioConstant.Checked = True
            Scale.ButtonPickColor.BackColor = Color.FromArgb(255, 0, 51)
            ' In constant mode every value takes the picked colour: green 0 and blue 51, and 51 /
            ' 255 = 0.20.
            Assert.Equal("1.00 0.00 0.20 1.00", Rgb(Scale.GetColor(15)))
        End Sub

        <Fact>
        Public Sub ReadFile_Browse_OffersTheDefaultName_AndFillsFile()
            ' The test expects the browse button, with NewFile True, to open a dialog with a Save
            ' button. It finds that dialog's name box by the default name shown in it.
            Dim Picker As New ReadFile With {.NewFile = True, .NewFileDefaultName = "Basin", .FileFilter = "Data files|*.dat"}
            Dim Host As New Form
            Host.Controls.Add(Picker)
            Host.Show()
            Dim Chosen As String = IO.Path.Combine(TestSupport.Dir(), "new.dat")
            OnDialog(Function(f) f.GetType.Name = "DialogForm",
                     Sub(f)
                         Dim NameBox As ComboBox = f.Controls.OfType(Of ComboBox)().FirstOrDefault(Function(b) b.Text = "Basin")
                         ' Without the default name the dialog is closed unanswered, and the final
                         ' assertion then fails because File was not filled.
                         If NameBox Is Nothing Then
                             f.Close()
                             Return
                         End If
                         NameBox.Text = Chosen
                         f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save").PerformClick()
                     End Sub,
                     Sub() Picker.ButtonBrowse.PerformClick())
            Host.Close()
            ' File holds exactly the path typed into the dialog.
            Assert.Equal(Chosen, Picker.File)
        End Sub

        <Fact>
        Public Sub EuropeanCenter_SaveData_ReadsBack_AndAMissingFileWritesNothing()
            Dim Dir As String = TestSupport.Dir()
            Dim Screen As New EuropeanCenter
            ' A Windows path and Unix-style paths, so both kinds of separator must survive the
            ' write and the read.
            Screen.ECMWFOriginal.File = "C:\ecmwf\original.dat"
            Screen.ECMWFGrid.File = "/data/grid.dat"
            Screen.ECMWFOutput.File = "/data/out.hdf5"
            Screen.FirstSemester.Checked = True
            Dim Out As New OutData(IO.Path.Combine(Dir, "convert.dat"))
            Screen.SaveData(Out)
            Out.Finish()
            Dim Copy As New EuropeanCenter
            Copy.ReadData(New EnterData(IO.Path.Combine(Dir, "convert.dat")))
            Assert.Equal({"C:\ecmwf\original.dat", "/data/grid.dat", "/data/out.hdf5"}, {Copy.ECMWFOriginal.File, Copy.ECMWFGrid.File, Copy.ECMWFOutput.File})
            Assert.True(Copy.FirstSemester.Checked)

            Screen.ECMWFGrid.File = ""
            Out = New OutData(IO.Path.Combine(Dir, "missing.dat"))
            ' With the grid file empty, SaveData shows one message and writes no line, so the file
            ' that Finish closes is empty.
            Dim Messages As List(Of String) = TestSupport.CloseMessages(Sub() Screen.SaveData(Out))
            Out.Finish()
            Assert.Equal({"Please define name of ECMWF grid file."}, Messages)
            Assert.Equal("", IO.File.ReadAllText(IO.Path.Combine(Dir, "missing.dat")))
        End Sub

        <Fact>
        Public Sub InterpolateGrids_SaveData_ReadsBack_AndAMissingFileWritesNothing()
            Dim Dir As String = TestSupport.Dir()
            Dim Screen As New InterpolateGrids
            Screen.Father.File = "/data/father.hdf5"
            Screen.FatherGrid.File = "/data/father.dat"
            Screen.SonOutput.File = "/data/son.hdf5"
            Screen.SonGrid.File = "/data/son.dat"
            Screen.Spline2D.Checked = True
            ' Both dates carry seconds, and the read-back must give them exactly.
            Screen.Start.Value = New Date(2005, 3, 4, 5, 6, 7)
            Screen.Finish.Value = New Date(2005, 4, 1, 0, 0, 0)
            Dim Out As New OutData(IO.Path.Combine(Dir, "interpolate.dat"))
            Screen.SaveData(Out)
            Out.Finish()
            Dim Copy As New InterpolateGrids
            Copy.ReadData(New EnterData(IO.Path.Combine(Dir, "interpolate.dat")))
            Assert.Equal({"/data/father.hdf5", "/data/father.dat", "/data/son.hdf5", "/data/son.dat"}, {Copy.Father.File, Copy.FatherGrid.File, Copy.SonOutput.File, Copy.SonGrid.File})
            Assert.True(Copy.Spline2D.Checked)
            Assert.Equal({New Date(2005, 3, 4, 5, 6, 7), New Date(2005, 4, 1)}, {Copy.Start.Value, Copy.Finish.Value})

            Screen.SonGrid.File = ""
            Out = New OutData(IO.Path.Combine(Dir, "missing.dat"))
            ' The same check as for the European centre screen: an empty son grid gives one
            ' message and an empty file.
            Dim Messages As List(Of String) = TestSupport.CloseMessages(Sub() Screen.SaveData(Out))
            Out.Finish()
            Assert.Equal({"Please define son grid file."}, Messages)
            Assert.Equal("", IO.File.ReadAllText(IO.Path.Combine(Dir, "missing.dat")))
        End Sub

        <Fact>
        Public Sub SavePointImages_OK_KeepsTheDialogOpen_UnlessOneCollectionIsChecked()
            Dim Dialog As New SavePointImages
            Dialog.chkListXYZ.Items.Add("points a")
            Dialog.chkListXYZ.Items.Add("points b")
            Dim OpenAfter As New List(Of Boolean)
            Dim Result As DialogResult
            ' OK is clicked three times inside the running dialog: with none checked, with two
            ' checked, then with one. The first two clicks each show a message and leave the
            ' dialog open.
            Dim Messages As List(Of String) = TestSupport.CloseMessages(
                Sub() OnDialog(Function(f) f Is Dialog,
                               Sub(f)
                                   Dialog.ButtonOK.PerformClick()
                                   ' And, not AndAlso, evaluates both sides; Visible together with
                                   ' DialogResult None means OK did not close the dialog.
                                   OpenAfter.Add(Dialog.Visible And Dialog.DialogResult = DialogResult.None)
                                   Dialog.chkListXYZ.Items(0).Checked = True
                                   Dialog.chkListXYZ.Items(1).Checked = True
                                   Dialog.ButtonOK.PerformClick()
                                   OpenAfter.Add(Dialog.Visible And Dialog.DialogResult = DialogResult.None)
                                   Dialog.chkListXYZ.Items(1).Checked = False
                                   Dialog.ButtonOK.PerformClick()
                               End Sub,
                               Sub() Result = Dialog.ShowDialog()))
            Assert.Equal({True, True}, OpenAfter)
            Assert.Equal(2, Messages.Count)
            Assert.Equal("Please select one XYZ collection", Messages(0))
            ' Only the third click, with exactly one collection checked, closes the dialog with
            ' OK.
            Assert.Equal(DialogResult.OK, Result)
        End Sub

        <Fact>
        Public Sub SettingsDialogs_OpenTheirColorScale_AndVectorSettingsEnablesCutMaximum()
            Dim Vectors As New VectorSettings
            Vectors.CheckLimitMax.Checked = True
            Assert.True(Vectors.CutMaximum.Enabled)
            Vectors.CheckLimitMax.Checked = False
            Assert.False(Vectors.CutMaximum.Enabled)
            ' A new vector colour scale gives opaque black for a value of 5.
            Assert.Equal("0.00 0.00 0.00 1.00", Rgb(Vectors.ColorSettings.GetColor(5)))

            Dim Contours As New ContourLineSettings
            Dim Particles As New ParticleSettings
            Dim Bottom As New BottomSettings
            Dim Dialogs As New List(Of Tuple(Of ColorScale, Button)) From {
                Tuple.Create(Vectors.ColorSettings, Vectors.ButtonColor),
                Tuple.Create(Contours.ColorSettings, Contours.ButtonColor),
                Tuple.Create(Particles.ColorSettings, Particles.ButtonColor),
                Tuple.Create(Bottom.ColorSettings, Bottom.btnColorSettings)}
            For Each Pair In Dialogs
                ' The settings form is shown first, so its button opens the colour scale from a
                ' visible form. OnDialog recognises the scale by reference, not by type.
                Pair.Item2.FindForm.Show()
                Dim Opened As Boolean = False
                OnDialog(Function(f) f Is Pair.Item1, Sub(f)
                                                          Opened = True
                                                          ' Closing the scale ends its modal call, so
                                                          ' PerformClick returns.
                                                          f.Close()
                                                      End Sub, Sub() Pair.Item2.PerformClick())
                Pair.Item2.FindForm.Close()
                Assert.True(Opened)
            Next

            ' OK (or Enter) confirms the particle settings.
            Dim Confirmed As New ParticleSettings
            ' The Shown handler presses OK as soon as the dialog is up. ShowDialog therefore
            ' returns without a user, and its result shows what OK sets.
            AddHandler Confirmed.Shown, Sub() Confirmed.ButtonOK.PerformClick()
            Assert.Equal(DialogResult.OK, Confirmed.ShowDialog())
        End Sub

    End Class

End Namespace
