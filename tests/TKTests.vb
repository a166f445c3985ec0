Imports System.Reflection

''' <summary>
''' The moving-load files of frmTKList (.TKH through FILE_IO_TK) and the adjacent-span reactions of
''' frmKTkju, opened as frmMain opens them.
''' </summary>
Public Class TKTests

    ''' <summary>
    ''' Answers the file dialog the next click opens: once it shows, the name is typed and 保存/開く
    ''' pressed.
    ''' </summary>
    Private Shared Sub Answer(ByVal Dlg As FileDialog, ByVal FileName As String)
        ' F reads a non-public instance field of the dialog by reflection; the declaring type is
        ' passed because "form" sits on CommonDialog and the other fields on FileDialog.
        Dim F = Function(Ty As Type, n As String) Ty.GetField(n, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Dlg)
        ' Polling is used because the click that opens the dialog blocks until it closes; a Forms
        ' timer still ticks while the modal dialog pumps messages.
        Dim T As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler T.Tick, Sub()
                               Dim Frm As Form = F(GetType(CommonDialog), "form")
                               ' Until the dialog's form exists and is shown, the tick does
                               ' nothing and polling continues.
                               If Frm Is Nothing OrElse Not Frm.Visible Then Exit Sub
                               ' The timer is disposed first, so the name is typed and the button
                               ' pressed only once.
                               T.Dispose()
                               CType(F(GetType(FileDialog), "fileNameComboBox"), ComboBox).Text = FileName
                               CType(F(GetType(FileDialog), "openSaveButton"), Button).PerformClick()
                           End Sub
        T.Start()
    End Sub

    <Fact>
    Public Sub MovingLoadSavedToTkhIsReadBackTheSame()
        ' The file is deleted beforehand so that the existence check after the run proves the save
        ' itself wrote it.
        Dim Fn As String = UI(Function() Path.Combine(PCJ_PATH, "TKDATA", "T25.TKH"))
        If File.Exists(Fn) Then File.Delete(Fn)
        Dim Saved As TKData = Nothing
        UI(Sub()
               Input2Tests.NewDeck()
               Main.Tool_Bt7.PerformClick()
               ' The queued handler receives the dialog, and BeginInvoke posts its steps so they
               ' run from the dialog's own message loop.
               CloseModal.Enqueue(Sub(f)
                                      Dim d As frmTKList = f
                                      d.BeginInvoke(New MethodInvoker(Sub()
                                                                          Input2Tests.FillLoad(d, "T25", False)
                                                                          d.Chk_gm00.Checked = True
                                                                          d.Op_gm001.Checked = True
                                                                          d.Op_gm004.Checked = True
                                                                          Input2Tests.Type(d.Txt_gm006, "2")
                                                                          Input2Tests.Type(d.Txt_gm009, "1")
                                                                          ' Answer is armed before Bt_Save1 is clicked,
                                                                          ' because the save dialog blocks that click until it
                                                                          ' is answered.
                                                                          Answer(d.SaveFileDialog1, Fn)
                                                                          d.Bt_Save1.PerformClick()
                                                                          ' The saved load is copied as the reference, then
                                                                          ' Cancel closes the list without applying it, which
                                                                          ' is why TKNum is still 0 afterwards.
                                                                          Copy_to_TK(Saved, Blgdata.TK(TKN))
                                                                          d.Bt_Cancel1.PerformClick()
                                                                      End Sub))
                                  End Sub)
               Main.Bt_gm0610.PerformClick()
               Assert.Equal(0, Blgdata.TKNum)
               CloseModal.Enqueue(Sub(f)
                                      Dim d As frmTKList = f
                                      d.BeginInvoke(New MethodInvoker(Sub()
                                                                          ' The second opening reads the same file back into a
                                                                          ' fresh list.
                                                                          Answer(d.OpenFileDialog1, Fn)
                                                                          d.Bt_Read1.PerformClick()
                                                                          ' A load not read would be refused by OK; it is dropped instead.
                                                                          If Blgdata.TK(TKN).Name = "T25" Then d.Bt_OK1.PerformClick() Else d.Bt_Cancel1.PerformClick()
                                                                      End Sub))
                                  End Sub)
               Main.Bt_gm0610.PerformClick()
           End Sub)
        Assert.True(File.Exists(Fn))
        File.Delete(Fn)
        ' TK(1) is the load applied by OK after the read, and every field kept in the file is
        ' compared with the copy taken at save time.
        With Blgdata.TK(1)
            Assert.Equal(Saved.Name, .Name)
            Assert.Equal(Saved.TK_leng, .TK_leng)
            Assert.Equal({Saved.Sers, Saved.sw_CalB, Saved.sw_TKptnB, Saved.sw_EKptnB}, {.Sers, .sw_CalB, .sw_TKptnB, .sw_EKptnB})
            Assert.Equal(Saved.Sk_Ds_Et, .Sk_Ds_Et)
            Assert.Equal(Saved.Sk_Ds_Ek, .Sk_Ds_Ek)
            For k = 0 To 1
                Assert.Equal(Saved.TKh(k).Ns, .TKh(k).Ns)
                Assert.Equal(Saved.TKh(k).DDx, .TKh(k).DDx)
                Assert.Equal(Saved.TKh(k).Dpp, .TKh(k).Dpp)
                Assert.Equal(Saved.TKp(k).Ns, .TKp(k).Ns)
                Assert.Equal(Saved.TKp(k).DDx, .TKp(k).DDx)
                Assert.Equal(Saved.TKp(k).Dpp, .TKp(k).Dpp)
            Next k
        End With
        ' The saved values themselves are also pinned, so a round trip of wrong values cannot pass
        ' unnoticed.
        Assert.Equal({2, 1, 1, 2}, {Saved.TKh(0).Ns, Saved.sw_CalB, Saved.sw_TKptnB, Saved.sw_EKptnB})
        Assert.Equal({2, 1}, {Saved.Sk_Ds_Et(0), Saved.Sk_Ds_Ek(1)})
    End Sub

    <Fact>
    Public Sub TkdFileReplacesTheLoadsOfTheShownDirectionOnly()
        Dim Fn As String = UI(Function() Path.Combine(PCJ_PATH, "TKDATA", "T3.TKD"))
        ' Each value sits in an 11-character right-aligned field: a length of 3.000, a count of 1,
        ' then the pair 1.200 and 90.000.
        File.WriteAllLines(Fn, {String.Format("{0,11}", "3.000"), String.Format("{0,11}", "1"), String.Format("{0,11}{1,11}", "1.200", "90.000")})
        Try
            UI(Sub()
                   Input2Tests.NewDeck()
                   Main.Tool_Bt7.PerformClick()
                   CloseModal.Enqueue(Sub(f)
                                          Dim d As frmTKList = f
                                          d.BeginInvoke(New MethodInvoker(Sub()
                                                                              ' Left on 全長方向.
                                                                              Input2Tests.FillLoad(d, "T25", False)
                                                                              Answer(d.OpenFileDialog1, Fn)
                                                                              d.Bt_Read1.PerformClick()
                                                                              ' Cancel is used when the name was lost, so a
                                                                              ' refused OK cannot leave the dialog open.
                                                                              If d.Txt_gm000.Text = "T25" Then d.Bt_OK1.PerformClick() Else d.Bt_Cancel1.PerformClick()
                                                                          End Sub))
                                      End Sub)
                   Main.Bt_gm0610.PerformClick()
               End Sub)
        Finally
            File.Delete(Fn)
        End Try
        ' Only index 1 takes the file's values (length 3.0, one point at 1.2 and 90.0), while
        ' index 0 keeps what FillLoad typed: length 2.5, two points, and 70.0 at Dpp(2).
        With Blgdata.TK(1)
            Assert.Equal({2.5, 3.0}, .TK_leng)
            Assert.Equal({2, 1}, {.TKh(0).Ns, .TKh(1).Ns})
            Assert.Equal({1.2, 90.0}, {.TKh(1).DDx(1), .TKh(1).Dpp(1)})
            Assert.Equal(70.0, .TKh(0).Dpp(2))
        End With
    End Sub

    <Fact>
    Public Sub AdjacentSpanReactionsChangeOnOkOnly()
        Dim Shown As String = ""
        UI(Sub()
               Input2Tests.NewDeck()
               ' The second tab is selected before Bt_gm0210 is clicked, and the frmKTkju dialog
               ' then opens.
               Main.Tool_Bt4.PerformClick()
               Main.Tab_C003.SelectedIndex = 1
               CloseModal.Enqueue(Sub(f)
                                      Dim d As frmKTkju = f
                                      Input2Tests.Type(d.Txt_gm000, "12.5")
                                      Input2Tests.Type(d.Txt_gm009, "3")
                                      d.Bt_OK.PerformClick()
                                  End Sub)
               Main.Bt_gm0210.PerformClick()
               ' OK writes 12.5 into Rin(0).Sykt and 3 into Rin(1).Hoso.
               Assert.Equal(12.5, Blgdata.Jobuko.PC.Rin(0).Sykt)
               Assert.Equal(3.0, Blgdata.Jobuko.PC.Rin(1).Hoso)
               CloseModal.Enqueue(Sub(f)
                                      Dim d As frmKTkju = f
                                      ' On reopening, the stored 12.5 is shown with three
                                      ' decimals; typing 99 and pressing Cancel must leave the
                                      ' stored value unchanged.
                                      Shown = d.Txt_gm000.Text
                                      Input2Tests.Type(d.Txt_gm000, "99")
                                      d.Bt_Cancel.PerformClick()
                                  End Sub)
               Main.Bt_gm0210.PerformClick()
               Assert.Equal(12.5, Blgdata.Jobuko.PC.Rin(0).Sykt)
           End Sub)
        ' Shown is asserted after the UI work returns, as "12.500".
        Assert.Equal("12.500", Shown)
    End Sub
End Class
