Imports System.Reflection
Imports System.Linq

Public Class CalcTests
    Private Shared Sub Lv(ByVal c As Control)
        GetType(Control).GetMethod("OnLeave", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Private Shared Sub Shot(ByVal n As String)
        For i = 1 To 20 : Application.DoEvents() : Threading.Thread.Sleep(20) : Next
        Process.Start("import", "-window root /tmp/h13/" & n & ".png").WaitForExit()
    End Sub

    Private Shared Sub Dump(ByVal g As DataGridView, ByVal n As String)
        Dim sb As New Text.StringBuilder(n & ":")
        For Each row As DataGridViewRow In g.Rows
            sb.Append(" [")
            For Each c As DataGridViewCell In row.Cells
                sb.Append(c.Value & If(c.Style.BackColor = Color.Aquamarine, "*", "") & "|")
            Next
            sb.Append("]")
        Next
        Console.WriteLine(sb.ToString())
    End Sub
    Private Shared Sub DblClick(ByVal g As DataGridView, ByVal c As Integer, ByVal r As Integer)
        g.CurrentCell = g.Rows(r).Cells(c)
        GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {New DataGridViewCellEventArgs(c, r)})
    End Sub
    Private Shared Sub Over(ByVal Act As Action(Of Form))
        Dim n = Application.OpenForms.Count
        Dim t As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms(Application.OpenForms.Count - 1)
                               If Application.OpenForms.Count > n AndAlso f.Modal Then
                                   t.Stop()
                                   Act(f)
                               End If
                           End Sub
        t.Start()
    End Sub
    Private Shared Sub Ans(ByVal a As DialogResult)
        Over(Sub(f)
                 Msgs.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                 f.DialogResult = a
             End Sub)
    End Sub
    Private Shared Sub Explore(ByVal r As frmRslt)
        Console.WriteLine("tools " & r.Tool_Bt1.Visible & r.Tool_Bt2.Visible & r.Tool_Bt3.Visible & r.Tool_Bt4.Visible & " chk " & r.Tool_Bt1.Checked)
        Console.WriteLine("cmb0 " & String.Join(",", r.Cmb_gm000.Items.Cast(Of Object)) & " sel " & r.Cmb_gm000.SelectedIndex)
        Console.WriteLine("cmb1 " & String.Join(",", r.Cmb_gm001.Items.Cast(Of Object)) & " sel " & r.Cmb_gm001.SelectedIndex)
        Dump(r.GridofRslt000, "g0")
        Dump(r.GridofRslt002, "g2")
        r.Bt_gm002.PerformClick()
        Console.WriteLine("after > sel " & r.Cmb_gm000.SelectedIndex)
        Dump(r.GridofRslt000, "g0")
        r.Bt_gm003.PerformClick()
        Console.WriteLine("after >> sel " & r.Cmb_gm000.SelectedIndex)
        r.Bt_gm000.PerformClick()
        Console.WriteLine("after << sel " & r.Cmb_gm000.SelectedIndex)
        Console.WriteLine("edit items " & String.Join(",", r.Cmb_Edt000.Items.Cast(Of Object)))
        DblClick(r.GridofRslt000, 0, 3)
        Console.WriteLine("edit vis " & r.Cmb_Edt000.Visible & " text " & r.Cmb_Edt000.Text)
        r.Cmb_Edt000.SelectedIndex = 5
        Console.WriteLine("style " & r.Cmb_Edt000.DropDownStyle.ToString() & " text [" & r.Cmb_Edt000.Text & "]")
        Lv(r.Cmb_Edt000)
        Dump(r.GridofRslt000, "g0 after edit")
        r.Bt_gm002.PerformClick()
        Dump(r.GridofRslt000, "g0 next")
        Dump(Application.OpenForms.OfType(Of frmRTList)().First().GridofRTList000, "rtlist")
        Over(Sub(f)
                               Console.WriteLine("MODAL2 " & f.Name & " " & CType(f, frmBmEdit).Op_gm001.Text)
                               CType(f, frmBmEdit).Op_gm002.Checked = True
                               CType(f, frmBmEdit).Bt_OK000.PerformClick()
                           End Sub)
        r.Bt_Edit000.PerformClick()
        Console.WriteLine("sw_EDIT_HR " & khn.sw_EDIT_HR)
        Ans(DialogResult.Yes)
        r.Bt_Sv000.PerformClick()
        Console.WriteLine(IO.File.ReadAllText("Uke_tkn_data.csB").Replace(vbCrLf, " / "))
        r.Cmb_gm000.SelectedIndex = 2
        DblClick(r.GridofRslt000, 1, 3)
        r.Cmb_Edt000.SelectedIndex = 7
        Lv(r.Cmb_Edt000)
        Dump(r.GridofRslt000, "g0 idx2 edit29")
        r.Cmb_gm000.SelectedIndex = 3
        Dump(r.GridofRslt000, "g0 idx3")
        Ans(DialogResult.Yes)
        r.Bt_Rd000.PerformClick()
        r.Cmb_gm000.SelectedIndex = 2
        Dump(r.GridofRslt000, "g0 idx2 after read")
        Console.WriteLine(String.Join("|", Msgs))
    End Sub

    Private Shared Sub MakeProject()
        UI(Sub()
               Main.MenuItem_New.PerformClick()
               Main.Txt_gm0001.Text = "20" : Lv(Main.Txt_gm0001)
               Main.Txt_gm0002.Text = "10" : Lv(Main.Txt_gm0002)
               Main.Txt_gm0003.Text = "3" : Lv(Main.Txt_gm0003)
               Main.Txt_gm0004.Text = "1.5" : Lv(Main.Txt_gm0004)
               Main.Txt_gm0010.Text = "3" : Lv(Main.Txt_gm0010)
               Main.Txt_gm0011.Text = "4" : Lv(Main.Txt_gm0011)
               Y_Pos(1) = 0 : Y_Pos(4) = 10
               With Blgdata.Jobuko.PC.Ukehari
                   .a(1) = 0.5 : .a(2) = 0.25 : .a(3) = 2 : .a(4) = 0.75 : .a(5) = 1 : .a(6) = 0.5
               End With
               With Blgdata.Jobuko.PC
                   .HosoAtsu = 0.05 : .Tifuku(0).Haba = 0.5 : .Tifuku(1).Haba = 0.5 : .HoroCnt = 6
                   .HDanse = 1 : .KDanse = 1
               End With
               For i = 1 To Blgdata.HNum
                   With Blgdata.Horo(i)
                       .Ny = 1 : .P(0) = .SL : .Q(0) = 1 : .Q(1) = 1
                   End With
               Next
               For i = 1 To 3
                   For j = 1 To 4
                       With KuiData2(i).KRow(j)
                           .Kui.length = 30 : .Kui.Kuikei = 800 : .Kui.Atsusa(0) = 12 : .Kui.Atsusa(1) = 12
                           .Doso.Np = 2 : .Doso.Hyoko(1) = -5 : .Doso.Hyoko(2) = -15 : .Doso.N0(1) = 5 : .Doso.N0(2) = 20
                       End With
                   Next
               Next
               ReDim Preserve Blgdata.TK(1)
               Blgdata.TK(1).Init()
               With Blgdata.TK(1)
                   .sww = 1 : .Name = "T-20" : .TK_leng(0) = 4 : .TK_leng(1) = 4
                   For i = 0 To 1
                       .TKh(i).Ns = 2 : .TKh(i).DDx(1) = 0.5 : .TKh(i).DDx(2) = 3 : .TKh(i).Dpp(1) = 50 : .TKh(i).Dpp(2) = 100
                       .TKp(i).Ns = 2 : .TKp(i).DDx(1) = 0.5 : .TKp(i).DDx(2) = 3 : .TKp(i).Dpp(1) = 50 : .TKp(i).Dpp(2) = 100
                   Next
               End With
               Blgdata.TKNum = 1
               ReDim Preserve Blgdata.TK(2)
               Blgdata.TK(2).Init()
               With Blgdata.TK(2)
                   .sww = 1 : .Name = "T7" : .TK_leng(0) = 7 : .TK_leng(1) = 7
                   For i = 0 To 1
                       .TKh(i).Ns = 7 : .TKp(i).Ns = 7
                       For w = 1 To 7
                       .TKh(i).DDx(w) = w - 0.5 : .TKh(i).Dpp(w) = 10 * w
                       .TKp(i).DDx(w) = w - 0.5 : .TKp(i).Dpp(w) = 10 * w
                       Next
                   Next
               End With
               Blgdata.TKNum = 2
               Console.WriteLine("PC " & String.Join(",", Blgdata.Jobuko.PC.Horo(Blgdata.HoroNum).PC))
               For i = 1 To Blgdata.HNum
                   Console.WriteLine("Horo " & i & " SL " & Blgdata.Horo(i).SL & " Dn " & Blgdata.Jobuko.PC.Ukehari.Dn(i).a & "," & Blgdata.Jobuko.PC.Ukehari.Dn(i).b)
               Next
               Console.WriteLine("T_Pos " & String.Join(",", T_Pos) & " Y_Pos " & String.Join(",", Y_Pos))
               Console.WriteLine("KuiCount " & Blgdata.Kihon.KuiCount(0) & "," & Blgdata.Kihon.KuiCount(1) & " Num " & String.Join(",", Blgdata.Num) & " HNum " & Blgdata.HNum & " HoroNum " & Blgdata.HoroNum)
               Console.WriteLine("UkehariPos " & Blgdata.Kihon.UkehariPos & " S_Hoko " & Blgdata.Kihon.S_Hoko)
           End Sub)
    End Sub

    Private Shared Sub DumpEK()
        For k = 0 To 5
            Console.WriteLine("Cmb90" & k & " " & String.Join(",", Main.Cmb_gm90(k).Items.Cast(Of Object)) & " sel " & Main.Cmb_gm90(k).SelectedIndex & " en " & Main.Cmb_gm90(k).Enabled)
        Next
        Dump(Main.GridofTKPos, "tkpos")
        Console.WriteLine("EK_FLG " & EK_FLG & " TKGyo " & TKGyo & " open " & String.Join(",", Application.OpenForms.Cast(Of Form).Select(Function(f) f.Name)))
    End Sub
    <Fact>
    Public Sub Scratch3()
        MakeProject()
        UI(Sub()
               Main.ToolBt(9).Checked = True
               Pump()
               Console.WriteLine("tab9 shown " & Main.Tab_gm(9).Visible)
               Console.WriteLine("bt " & Main.Bt_gm0900.Enabled & Main.Bt_gm0900.Visible & " tab " & Main.Tab_C009.SelectedIndex & " parent " & Main.Bt_gm0900.Parent.Name)
               Main.Tab_C009.SelectedIndex = 1
               Answers.Enqueue(DialogResult.No)
               Main.Bt_gm0900.PerformClick()
               Pump()
               DumpEK()
               Console.WriteLine("MSGS " & String.Join("|", Msgs))
               Console.WriteLine("files " & String.Join(" ", IO.Directory.GetFiles(".", "*.csv")) & " cwd " & IO.Directory.GetCurrentDirectory() & " PCJ_PATH " & PCJ_PATH)
               Shot("ek1")
               Main.Bt_gm0952.PerformClick()
               Main.Bt_gm0952.PerformClick()
               DumpEK()
               Shot("ek3")
               Main.GridofTKPos.CurrentCell = Main.GridofTKPos(0, 1)
               Pump()
               DumpEK()
               Dim tl = Application.OpenForms.OfType(Of frmTKPosList)().FirstOrDefault()
               If tl IsNot Nothing Then Dump(tl.GridofETK, "etk " & tl.Text)
               Shot("ek4")
               Main.Cmb_gm90(5).SelectedIndex = 1
               DumpEK()
               Main.GridofTKPos.CurrentCell = Main.GridofTKPos(0, 13)
               DumpEK()
               Main.Bt_gm0950.PerformClick()
               DumpEK()
               Main.Cmb_gm90(1).SelectedIndex = 1
               DumpEK()
               Shot("ek2")
           End Sub)
        Console.WriteLine(String.Join("|", Msgs))
    End Sub

    <Fact>
    Public Sub Scratch2()
        MakeProject()
        UI(Sub()
               Main.Op_gm0(0).Checked = True
               With Blgdata.Jobuko.PC.YkoKeta
                   For i = 0 To 1
                       .B0(i) = 0.5 : .B1(i) = 0.5 : .H0(i) = 1 : .H1(i) = 0.2 : .H2(i) = 0.3 : .H3(i) = 0.5
                   Next
               End With
               Blgdata.Jobuko.PC.YDanse = 1
           End Sub)
        CloseModal.Enqueue(Sub(f)
                               Console.WriteLine("MODAL " & f.Name & " " & ErMsgMoji)
                               If TypeOf f Is frmRslt Then
                                   Dim r = CType(f, frmRslt)
                                   f.BeginInvoke(Sub()
                                                     Explore2(r)
                                                     f.Close()
                                                 End Sub)
                               Else
                                   f.Close()
                               End If
                           End Sub)
        Answers.Enqueue(DialogResult.No)
        UI(Sub()
               Try
                   SP_MODE = 1 : Sp_Pro_Menu_Check()
                   Main.MenuItem_RunCal.PerformClick()
               Finally
                   SP_MODE = -1 : Sp_Pro_Menu_Check()
               End Try
           End Sub)
        Console.WriteLine(String.Join("|", Msgs))
    End Sub
    Private Shared Sub Explore2(ByVal r As frmRslt)
        Console.WriteLine("tools " & r.Tool_Bt1.Visible & r.Tool_Bt2.Visible & r.Tool_Bt3.Visible & r.Tool_Bt4.Visible & " chk " & r.Tool_Bt1.Checked & r.Tool_Bt2.Checked)
        For Each c In {r.Cmb_gm100, r.Cmb_gm101, r.Cmb_gm102, r.Cmb_gm103, r.Cmb_gm200, r.Cmb_gm201, r.Cmb_gm202, r.Cmb_gm203}
            Console.WriteLine(c.Name & " " & String.Join(",", c.Items.Cast(Of Object)) & " sel " & c.SelectedIndex)
        Next
        For Each t In {r.Tool_Bt2, r.Tool_Bt3, r.Tool_Bt4}
            t.PerformClick()
            Console.WriteLine(t.Name & " C000..3 vis " & r.Tab_C000.Visible & r.Tab_C001.Visible & r.Tab_C002.Visible & r.Tab_C003.Visible)
        Next
        Dump(r.GridofRslt100, "g100")
        r.Bt_gm102.PerformClick()
        Dump(r.GridofRslt100, "g100 >")
        r.Tool_Bt2.PerformClick()
        r.Cmb_gm100.SelectedIndex = 1
        Dump(r.GridofRslt100, "g100 idx1")
        DblClick(r.GridofRslt100, 0, 3)
        Console.WriteLine("edt vis " & r.Cmb_Edt100.Visible & " items " & String.Join(",", r.Cmb_Edt100.Items.Cast(Of Object)))
        r.Cmb_Edt100.SelectedIndex = 5
        Lv(r.Cmb_Edt100)
        Dump(r.GridofRslt100, "g100 idx1 edited")
        r.Cmb_gm100.SelectedIndex = 2
        Dump(r.GridofRslt100, "g100 idx2")
        Ans(DialogResult.Yes)
        r.Bt_Sv002.PerformClick()
        Console.WriteLine(IO.File.Exists("Syk_tkn_data.csB"))
        Ans(DialogResult.Yes)
        r.Bt_Rd002.PerformClick()
        r.Cmb_gm100.SelectedIndex = 1
        Dump(r.GridofRslt100, "g100 idx1 read")
        Console.WriteLine("rt " & String.Join(",", Application.OpenForms.OfType(Of frmRTList)().First().Controls.Count))
    End Sub

    <Fact>
    Public Sub Scratch()
        MakeProject()
        CloseModal.Enqueue(Sub(f)
                               Console.WriteLine("MODAL " & f.Name & " " & ErMsgMoji)
                               If TypeOf f Is frmRslt Then
                                   Dim r = CType(f, frmRslt)
                                   Try
                                   f.BeginInvoke(Sub()
                                   Explore(r)
                                   f.Close()
                                   End Sub)
                                   Catch ex As Exception
                                   Console.WriteLine("EXC " & ex.ToString())
                                   End Try
                               End If
                               If Not TypeOf f Is frmRslt Then f.Close()
                           End Sub)
        Answers.Enqueue(DialogResult.No)
        UI(Sub()
               Try
                   SP_MODE = 1 : Sp_Pro_Menu_Check()
                   Main.MenuItem_RunCal.PerformClick()
               Finally
                   SP_MODE = -1 : Sp_Pro_Menu_Check()
               End Try
           End Sub)
        Console.WriteLine(String.Join(" ", IO.Directory.GetFiles(".").Where(Function(x) Not x.EndsWith(".dll") And Not x.EndsWith(".pdb"))))
        Console.WriteLine(String.Join("|", Msgs))
    End Sub
End Class
