Imports System.Net.Dns
Imports System.Math
Imports System.String
Imports VB = Microsoft.VisualBasic
Imports System.ComponentModel
Imports Microsoft.VisualBasic.CompilerServices
Imports System.Runtime.InteropServices
Imports AECLicense
Imports System.Drawing.Color

Namespace JBK_PC
	Partial Public Class frmMain
		Inherits System.Windows.Forms.Form

#Region "メソッド(Windows フォーム デザイナで生成)"
		'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
		'Windows フォーム デザイナを使用して変更できます。  
		'コード エディタを使って変更しないでください。
		<System.Diagnostics.DebuggerStepThrough()> _
		Private Sub InitializeComponentPart12()
			Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
			Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
			Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
			Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
			Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
			Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
			Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
			Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
			Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
			Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
			Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
			Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
			'
			'GridofT_Horo0
			'
			DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
			DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
			DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
			DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
			DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
			DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
			DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
			Me.GridofT_Horo0.DefaultCellStyle = DataGridViewCellStyle1
			Me.GridofT_Horo0.Location = New System.Drawing.Point(71, 326)
			Me.GridofT_Horo0.Name = "GridofT_Horo0"
			DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
			DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
			DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
			DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
			DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
			DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
			DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
			Me.GridofT_Horo0.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
			Me.GridofT_Horo0.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
			Me.GridofT_Horo0.RowTemplate.Height = 21
			Me.GridofT_Horo0.ShowCellToolTips = False
			Me.GridofT_Horo0.Size = New System.Drawing.Size(152, 64)
			Me.GridofT_Horo0.TabIndex = 5
			'
			'GridofTKList
			'
			Me.GridofTKList.AEC_Cell_EditFlg = True
			Me.GridofTKList.AEC_CellBackColorNotEdit = System.Drawing.Color.LightGray
			Me.GridofTKList.AEC_CellColorCheckOn = System.Drawing.Color.LightGreen
			Me.GridofTKList.AEC_CellForeColorNotEdit = System.Drawing.Color.Black
			Me.GridofTKList.AEC_CellPst_ReadOnlyFlg = False
			Me.GridofTKList.AEC_EnterFlg = False
			Me.GridofTKList.AEC_GridName = ""
			Me.GridofTKList.AEC_Gyo_CFlg = False
			Me.GridofTKList.AEC_Gyo_Nmax = 0
			Me.GridofTKList.AEC_HelpMsgCtl = Nothing
			Me.GridofTKList.AEC_HelpMsgFlag = False
			Me.GridofTKList.AEC_KeyCmdDelFlg = False
			Me.GridofTKList.AEC_LineMenuFlag = False
			Me.GridofTKList.AEC_LineNoFlag = False
			Me.GridofTKList.AEC_RowCount = 0
			Me.GridofTKList.AEC_SelectCellColor_Flg = False
			Me.GridofTKList.AllowUserToAddRows = False
			Me.GridofTKList.AllowUserToDeleteRows = False
			Me.GridofTKList.AllowUserToResizeColumns = False
			Me.GridofTKList.AllowUserToResizeRows = False
			Me.GridofTKList.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
			DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
			DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
			DataGridViewCellStyle3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
			DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
			DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
			DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
			DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
			Me.GridofTKList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
			Me.GridofTKList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
			DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
			DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
			DataGridViewCellStyle4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
			DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
			DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
			DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
			DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
			Me.GridofTKList.DefaultCellStyle = DataGridViewCellStyle4
			Me.GridofTKList.Location = New System.Drawing.Point(49, 40)
			Me.GridofTKList.Name = "GridofTKList"
			Me.GridofTKList.ReadOnly = True
			DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
			DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
			DataGridViewCellStyle5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
			DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
			DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
			DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
			DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
			Me.GridofTKList.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
			Me.GridofTKList.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
			Me.GridofTKList.RowTemplate.Height = 21
			Me.GridofTKList.ShowCellToolTips = False
			Me.GridofTKList.Size = New System.Drawing.Size(195, 345)
			Me.GridofTKList.StandardTab = True
			Me.GridofTKList.TabIndex = 1
			'
			'GridofDMN
			'
			Me.GridofDMN.AEC_Cell_EditFlg = True
			Me.GridofDMN.AEC_CellBackColorNotEdit = System.Drawing.Color.LightGray
			Me.GridofDMN.AEC_CellColorCheckOn = System.Drawing.Color.LightGreen
			Me.GridofDMN.AEC_CellForeColorNotEdit = System.Drawing.Color.Black
			Me.GridofDMN.AEC_CellPst_ReadOnlyFlg = False
			Me.GridofDMN.AEC_EnterFlg = False
			Me.GridofDMN.AEC_GridName = ""
			Me.GridofDMN.AEC_Gyo_CFlg = False
			Me.GridofDMN.AEC_Gyo_Nmax = 0
			Me.GridofDMN.AEC_HelpMsgCtl = Nothing
			Me.GridofDMN.AEC_HelpMsgFlag = False
			Me.GridofDMN.AEC_KeyCmdDelFlg = False
			Me.GridofDMN.AEC_LineMenuFlag = False
			Me.GridofDMN.AEC_LineNoFlag = False
			Me.GridofDMN.AEC_RowCount = 0
			Me.GridofDMN.AEC_SelectCellColor_Flg = False
			Me.GridofDMN.AllowUserToAddRows = False
			Me.GridofDMN.AllowUserToDeleteRows = False
			Me.GridofDMN.AllowUserToResizeColumns = False
			Me.GridofDMN.AllowUserToResizeRows = False
			Me.GridofDMN.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
			DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
			DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
			DataGridViewCellStyle6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
			DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
			DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
			DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
			DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
			Me.GridofDMN.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
			Me.GridofDMN.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
			DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
			DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
			DataGridViewCellStyle7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
			DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
			DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
			DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
			DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
			Me.GridofDMN.DefaultCellStyle = DataGridViewCellStyle7
			Me.GridofDMN.Location = New System.Drawing.Point(13, 42)
			Me.GridofDMN.Name = "GridofDMN"
			DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
			DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
			DataGridViewCellStyle8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
			DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
			DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
			DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
			DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
			Me.GridofDMN.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
			Me.GridofDMN.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
			Me.GridofDMN.RowTemplate.Height = 21
			Me.GridofDMN.ShowCellToolTips = False
			Me.GridofDMN.Size = New System.Drawing.Size(526, 342)
			Me.GridofDMN.StandardTab = True
			Me.GridofDMN.TabIndex = 1
			'
			'GridofTKPos
			'
			Me.GridofTKPos.AEC_Cell_EditFlg = True
			Me.GridofTKPos.AEC_CellBackColorNotEdit = System.Drawing.Color.LightGray
			Me.GridofTKPos.AEC_CellColorCheckOn = System.Drawing.Color.LightGreen
			Me.GridofTKPos.AEC_CellForeColorNotEdit = System.Drawing.Color.Black
			Me.GridofTKPos.AEC_CellPst_ReadOnlyFlg = False
			Me.GridofTKPos.AEC_EnterFlg = False
			Me.GridofTKPos.AEC_GridName = ""
			Me.GridofTKPos.AEC_Gyo_CFlg = False
			Me.GridofTKPos.AEC_Gyo_Nmax = 0
			Me.GridofTKPos.AEC_HelpMsgCtl = Nothing
			Me.GridofTKPos.AEC_HelpMsgFlag = False
			Me.GridofTKPos.AEC_KeyCmdDelFlg = False
			Me.GridofTKPos.AEC_LineMenuFlag = False
			Me.GridofTKPos.AEC_LineNoFlag = False
			Me.GridofTKPos.AEC_RowCount = 0
			Me.GridofTKPos.AEC_SelectCellColor_Flg = False
			Me.GridofTKPos.AllowUserToAddRows = False
			Me.GridofTKPos.AllowUserToDeleteRows = False
			Me.GridofTKPos.AllowUserToResizeColumns = False
			Me.GridofTKPos.AllowUserToResizeRows = False
			Me.GridofTKPos.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
			DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
			DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
			DataGridViewCellStyle9.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
			DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
			DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
			DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
			DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
			Me.GridofTKPos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
			Me.GridofTKPos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
			DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
			DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
			DataGridViewCellStyle10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
			DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
			DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.Navy
			DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.White
			DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
			Me.GridofTKPos.DefaultCellStyle = DataGridViewCellStyle10
			Me.GridofTKPos.Location = New System.Drawing.Point(617, 174)
			Me.GridofTKPos.Name = "GridofTKPos"
			DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
			DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
			DataGridViewCellStyle11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
			DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
			DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
			DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
			DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
			Me.GridofTKPos.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
			Me.GridofTKPos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
			Me.GridofTKPos.RowTemplate.Height = 18
			Me.GridofTKPos.ShowCellToolTips = False
			Me.GridofTKPos.Size = New System.Drawing.Size(133, 241)
			Me.GridofTKPos.StandardTab = True
			Me.GridofTKPos.TabIndex = 26
			'
			'frmMain
			'
			Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
			Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
			Me.ClientSize = New System.Drawing.Size(1264, 987)
			Me.Controls.Add(Me.Tab_C003)
			Me.Controls.Add(Me.Tab_C002)
			Me.Controls.Add(Me.Tab_C008)
			Me.Controls.Add(Me.Tab_C000)
			Me.Controls.Add(Me.Tab_C005)
			Me.Controls.Add(Me.Tab_C001)
			Me.Controls.Add(Me.Tab_C004)
			Me.Controls.Add(Me.Tab_C006)
			Me.Controls.Add(Me.Tab_C007)
			Me.Controls.Add(Me.Tab_C010)
			Me.Controls.Add(Me.Tab_C009)
			Me.Controls.Add(Me.StatusStrip1)
			Me.Controls.Add(Me.ToolStrip2)
			Me.Controls.Add(Me.ToolStrip1)
			Me.Controls.Add(Me.MenuStrip1)
			Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
			Me.MainMenuStrip = Me.MenuStrip1
			Me.Name = "frmMain"
			Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
			Me.Tab_C000.ResumeLayout(False)
			Me.Tab_P000.ResumeLayout(False)
			Me.Gbp_gm004.ResumeLayout(False)
			Me.Gbp_gm004.PerformLayout()
			Me.GroupBox8.ResumeLayout(False)
			Me.GroupBox8.PerformLayout()
			Me.GroupBox2.ResumeLayout(False)
			Me.GroupBox2.PerformLayout()
			Me.GroupBox6.ResumeLayout(False)
			Me.GroupBox6.PerformLayout()
			Me.GroupBox1.ResumeLayout(False)
			Me.GroupBox1.PerformLayout()
			CType(Me.Pic_gm0000, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.Pic_gm0001, System.ComponentModel.ISupportInitialize).EndInit()
			Me.Tab_P001.ResumeLayout(False)
			CType(Me.Pic_gm0002, System.ComponentModel.ISupportInitialize).EndInit()
			Me.GroupBox7.ResumeLayout(False)
			Me.GroupBox7.PerformLayout()
			Me.GroupBox9.ResumeLayout(False)
			Me.Tab_P002.ResumeLayout(False)
			Me.GroupBox11.ResumeLayout(False)
			Me.GroupBox67.ResumeLayout(False)
			Me.GroupBox67.PerformLayout()
			Me.GroupBox36.ResumeLayout(False)
			Me.GroupBox38.ResumeLayout(False)
			Me.GroupBox38.PerformLayout()
			Me.GroupBox37.ResumeLayout(False)
			Me.GroupBox37.PerformLayout()
			Me.GroupBox4.ResumeLayout(False)
			Me.GroupBox4.PerformLayout()
			Me.GroupBox3.ResumeLayout(False)
			CType(Me.Pic_gm0003, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.Pic_gm0007, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.Pic_gm0006, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.Pic_gm0005, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.Pic_gm0004, System.ComponentModel.ISupportInitialize).EndInit()
			Me.GroupBox75.ResumeLayout(False)
			Me.GroupBox75.PerformLayout()
			Me.Tab_C001.ResumeLayout(False)
			Me.Tab_P010.ResumeLayout(False)
			Me.GroupBox48.ResumeLayout(False)
			Me.GroupBox48.PerformLayout()
			Me.Tab_P011.ResumeLayout(False)
			Me.Panel2.ResumeLayout(False)
			Me.Panel2.PerformLayout()
			Me.Tab_C002.ResumeLayout(False)
			Me.Tab_P020.ResumeLayout(False)
			Me.GroupBox18.ResumeLayout(False)
			Me.GroupBox18.PerformLayout()
			Me.GroupBox17.ResumeLayout(False)
			Me.GroupBox17.PerformLayout()
			Me.Gpb_gm201.ResumeLayout(False)
			Me.Gpb_gm201.PerformLayout()
			Me.Gpb_gm200.ResumeLayout(False)
			Me.Gpb_gm200.PerformLayout()
			CType(Me.Pic_gm0010, System.ComponentModel.ISupportInitialize).EndInit()
			Me.Tab_P021.ResumeLayout(False)
			Me.GroupBox79.ResumeLayout(False)
			Me.GroupBox27.ResumeLayout(False)
			Me.GroupBox28.ResumeLayout(False)
			Me.GroupBox28.PerformLayout()
			Me.GroupBox34.ResumeLayout(False)
			Me.GroupBox34.PerformLayout()
			Me.GroupBox35.ResumeLayout(False)
			Me.GroupBox35.PerformLayout()
			CType(Me.Pic_gm0011, System.ComponentModel.ISupportInitialize).EndInit()
			Me.Tab_P022.ResumeLayout(False)
			Me.GroupBox50.ResumeLayout(False)
			Me.GroupBox50.PerformLayout()
			Me.Gpb_gm221.ResumeLayout(False)
			Me.Gpb_gm221.PerformLayout()
			Me.Gpb_gm223.ResumeLayout(False)
			Me.Gpb_gm223.PerformLayout()
			Me.GroupBox53.ResumeLayout(False)
			Me.GroupBox53.PerformLayout()
			Me.Gpb_gm220.ResumeLayout(False)
			Me.Gpb_gm220.PerformLayout()
			Me.Gpb_gm222.ResumeLayout(False)
			Me.Gpb_gm222.PerformLayout()
			CType(Me.Pic_gm0012, System.ComponentModel.ISupportInitialize).EndInit()
			Me.Tab_C003.ResumeLayout(False)
			Me.Tab_P030.ResumeLayout(False)
			Me.GroupBox66.ResumeLayout(False)
			Me.GroupBox66.PerformLayout()
			Me.GroupBox20.ResumeLayout(False)
			Me.GroupBox20.PerformLayout()
			Me.GroupBox14.ResumeLayout(False)
			Me.GroupBox14.PerformLayout()
			CType(Me.Pic_gm0020, System.ComponentModel.ISupportInitialize).EndInit()
			Me.GroupBox13.ResumeLayout(False)
			Me.GroupBox13.PerformLayout()
			Me.Tab_P031.ResumeLayout(False)
			Me.Tab_P031.PerformLayout()
			CType(Me.Pic_gm0021, System.ComponentModel.ISupportInitialize).EndInit()
			Me.GroupBox12.ResumeLayout(False)
			Me.Tab_P032.ResumeLayout(False)
			Me.GroupBox25.ResumeLayout(False)
			Me.GroupBox33.ResumeLayout(False)
			Me.GroupBox33.PerformLayout()
			Me.GroupBox32.ResumeLayout(False)
			Me.GroupBox32.PerformLayout()
			Me.Gpb_gm300.ResumeLayout(False)
			Me.Gpb_gm300.PerformLayout()
			Me.Gpb_gm301.ResumeLayout(False)
			Me.Gpb_gm301.PerformLayout()
			Me.GroupBox65.ResumeLayout(False)
			Me.GroupBox65.PerformLayout()
			CType(Me.Pic_gm0022, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.Pic_gm0023, System.ComponentModel.ISupportInitialize).EndInit()
			Me.Tab_P033.ResumeLayout(False)
			Me.GroupBox19.ResumeLayout(False)
			Me.GroupBox22.ResumeLayout(False)
			Me.GroupBox22.PerformLayout()
			Me.GroupBox26.ResumeLayout(False)
			Me.GroupBox26.PerformLayout()
			Me.GroupBox24.ResumeLayout(False)
			Me.GroupBox24.PerformLayout()
			CType(Me.Pic_gm0008, System.ComponentModel.ISupportInitialize).EndInit()
			Me.GroupBox30.ResumeLayout(False)
			Me.GroupBox30.PerformLayout()
			Me.GroupBox29.ResumeLayout(False)
			Me.GroupBox29.PerformLayout()
			Me.GroupBox23.ResumeLayout(False)
			Me.GroupBox23.PerformLayout()
			Me.Tab_C004.ResumeLayout(False)
			Me.Tab_P040.ResumeLayout(False)
			Me.Tab_P040.PerformLayout()
			CType(Me.Pic_gm0030, System.ComponentModel.ISupportInitialize).EndInit()
			Me.Tab_C005.ResumeLayout(False)
			Me.Tab_P050.ResumeLayout(False)
			Me.Tab_P050.PerformLayout()
			Me.GroupBox69.ResumeLayout(False)
			Me.GroupBox69.PerformLayout()
			Me.GroupBox68.ResumeLayout(False)
			Me.GroupBox68.PerformLayout()
			Me.Tab_C006.ResumeLayout(False)
			Me.Tab_P060.ResumeLayout(False)
			Me.Tab_P060.PerformLayout()
			Me.GroupBox52.ResumeLayout(False)
			Me.GroupBox52.PerformLayout()
			Me.GroupBox55.ResumeLayout(False)
			Me.GroupBox55.PerformLayout()
			Me.GroupBox54.ResumeLayout(False)
			Me.GroupBox54.PerformLayout()
			Me.GroupBox51.ResumeLayout(False)
			Me.GroupBox51.PerformLayout()
			Me.Tab_P061.ResumeLayout(False)
			Me.GroupBox58.ResumeLayout(False)
			Me.GroupBox57.ResumeLayout(False)
			Me.GroupBox57.PerformLayout()
			Me.GroupBox56.ResumeLayout(False)
			Me.GroupBox56.PerformLayout()
			Me.Tab_C007.ResumeLayout(False)
			Me.Tab_P070.ResumeLayout(False)
			Me.GroupBox60.ResumeLayout(False)
			Me.GroupBox59.ResumeLayout(False)
			Me.GroupBox59.PerformLayout()
			CType(Me.Pic_gm0070, System.ComponentModel.ISupportInitialize).EndInit()
			Me.Tab_C008.ResumeLayout(False)
			Me.Tab_P080.ResumeLayout(False)
			Me.GroupBox70.ResumeLayout(False)
			Me.GroupBox43.ResumeLayout(False)
			Me.GroupBox49.ResumeLayout(False)
			Me.GroupBox49.PerformLayout()
			Me.GroupBox47.ResumeLayout(False)
			Me.GroupBox47.PerformLayout()
			Me.GroupBox15.ResumeLayout(False)
			Me.GroupBox15.PerformLayout()
			Me.GroupBox16.ResumeLayout(False)
			Me.GroupBox16.PerformLayout()
			Me.GroupBox62.ResumeLayout(False)
			Me.GroupBox64.ResumeLayout(False)
			Me.GroupBox64.PerformLayout()
			Me.GroupBox63.ResumeLayout(False)
			Me.GroupBox63.PerformLayout()
			Me.GroupBox61.ResumeLayout(False)
			Me.GroupBox61.PerformLayout()
			Me.Tab_P081.ResumeLayout(False)
			Me.GroupBox76.ResumeLayout(False)
			Me.GroupBox77.ResumeLayout(False)
			Me.Panel6.ResumeLayout(False)
			Me.Panel6.PerformLayout()
			Me.Panel7.ResumeLayout(False)
			Me.Panel7.PerformLayout()
			Me.Panel8.ResumeLayout(False)
			Me.Panel8.PerformLayout()
			Me.Panel18.ResumeLayout(False)
			Me.Panel22.ResumeLayout(False)
			Me.Panel22.PerformLayout()
			Me.Panel26.ResumeLayout(False)
			Me.Panel26.PerformLayout()
			Me.GroupBox78.ResumeLayout(False)
			Me.Panel1.ResumeLayout(False)
			Me.Panel1.PerformLayout()
			Me.Panel29.ResumeLayout(False)
			Me.Panel29.PerformLayout()
			Me.Panel30.ResumeLayout(False)
			Me.Panel30.PerformLayout()
			Me.Panel31.ResumeLayout(False)
			Me.Panel31.PerformLayout()
			Me.Panel34.ResumeLayout(False)
			Me.Panel34.PerformLayout()
			Me.Panel41.ResumeLayout(False)
			Me.Panel48.ResumeLayout(False)
			Me.Panel48.PerformLayout()
			Me.Gbp_gm800.ResumeLayout(False)
			Me.Gbp_gm800.PerformLayout()
			Me.GroupBox72.ResumeLayout(False)
			Me.GroupBox72.PerformLayout()
			Me.GroupBox71.ResumeLayout(False)
			Me.GroupBox71.PerformLayout()
			Me.Tab_P082.ResumeLayout(False)
			Me.GroupBox10.ResumeLayout(False)
			Me.GroupBox10.PerformLayout()
			Me.GroupBox73.ResumeLayout(False)
			Me.Pnl_Dmy0813.ResumeLayout(False)
			Me.Pnl_Dmy0813.PerformLayout()
			Me.Pnl_DmyL0806.ResumeLayout(False)
			Me.Pnl_DmyL0806.PerformLayout()
			Me.Pnl_DmyL0804.ResumeLayout(False)
			Me.Pnl_DmyL0804.PerformLayout()
			Me.Pnl_DmyL0803.ResumeLayout(False)
			Me.Pnl_DmyL0803.PerformLayout()
			Me.Pnl_DmyL0805.ResumeLayout(False)
			Me.Pnl_DmyL0805.PerformLayout()
			Me.Pnl_DmyL0802.ResumeLayout(False)
			Me.Pnl_DmyL0802.PerformLayout()
			Me.Pnl_DmyL0801.ResumeLayout(False)
			Me.Pnl_DmyL0801.PerformLayout()
			Me.Pnl_DmyL0800.ResumeLayout(False)
			Me.Pnl_DmyL0800.PerformLayout()
			Me.Pnl_Dmy0808.ResumeLayout(False)
			Me.Pnl_Dmy0808.PerformLayout()
			Me.Pnl_Dmy0817.ResumeLayout(False)
			Me.Pnl_Dmy0817.PerformLayout()
			Me.Pnl_Dmy0818.ResumeLayout(False)
			Me.Pnl_Dmy0818.PerformLayout()
			Me.Pnl_Dmy0810.ResumeLayout(False)
			Me.Pnl_Dmy0810.PerformLayout()
			Me.Pnl_Dmy0814.ResumeLayout(False)
			Me.Pnl_Dmy0814.PerformLayout()
			Me.Pnl_Dmy0816.ResumeLayout(False)
			Me.Pnl_Dmy0816.PerformLayout()
			Me.Pnl_Dmy0815.ResumeLayout(False)
			Me.Pnl_Dmy0815.PerformLayout()
			Me.Pnl_Dmy0812.ResumeLayout(False)
			Me.Pnl_Dmy0812.PerformLayout()
			Me.Pnl_Dmy0811.ResumeLayout(False)
			Me.Pnl_Dmy0811.PerformLayout()
			Me.Pnl_Dmy0809.ResumeLayout(False)
			Me.Pnl_Dmy0807.ResumeLayout(False)
			Me.Pnl_Dmy0807.PerformLayout()
			Me.Pnl_Dmy0806.ResumeLayout(False)
			Me.Pnl_Dmy0806.PerformLayout()
			Me.Pnl_Dmy0805.ResumeLayout(False)
			Me.Pnl_Dmy0805.PerformLayout()
			Me.Pnl_Dmy0804.ResumeLayout(False)
			Me.Pnl_Dmy0804.PerformLayout()
			Me.Pnl_Dmy0803.ResumeLayout(False)
			Me.Pnl_Dmy0803.PerformLayout()
			Me.Pnl_Dmy0802.ResumeLayout(False)
			Me.Pnl_Dmy0802.PerformLayout()
			Me.Pnl_Dmy0801.ResumeLayout(False)
			Me.Pnl_Dmy0801.PerformLayout()
			Me.Pnl_Dmy0800.ResumeLayout(False)
			Me.Pnl_Dmy0800.PerformLayout()
			Me.GroupBox74.ResumeLayout(False)
			Me.Pnl_Dmy0862.ResumeLayout(False)
			Me.Pnl_Dmy0862.PerformLayout()
			Me.Pnl_Dmy0850.ResumeLayout(False)
			Me.Pnl_Dmy0850.PerformLayout()
			Me.Pnl_DmyL0853.ResumeLayout(False)
			Me.Pnl_DmyL0853.PerformLayout()
			Me.Pnl_DmyL0852.ResumeLayout(False)
			Me.Pnl_DmyL0852.PerformLayout()
			Me.Pnl_DmyL0851.ResumeLayout(False)
			Me.Pnl_DmyL0851.PerformLayout()
			Me.Pnl_DmyL0850.ResumeLayout(False)
			Me.Pnl_DmyL0850.PerformLayout()
			Me.Pnl_Dmy0857.ResumeLayout(False)
			Me.Pnl_Dmy0857.PerformLayout()
			Me.Pnl_Dmy0866.ResumeLayout(False)
			Me.Pnl_Dmy0866.PerformLayout()
			Me.Pnl_Dmy0867.ResumeLayout(False)
			Me.Pnl_Dmy0867.PerformLayout()
			Me.Pnl_Dmy0859.ResumeLayout(False)
			Me.Pnl_Dmy0859.PerformLayout()
			Me.Pnl_Dmy0863.ResumeLayout(False)
			Me.Pnl_Dmy0863.PerformLayout()
			Me.Pnl_Dmy0865.ResumeLayout(False)
			Me.Pnl_Dmy0865.PerformLayout()
			Me.Pnl_Dmy0864.ResumeLayout(False)
			Me.Pnl_Dmy0864.PerformLayout()
			Me.Pnl_Dmy0861.ResumeLayout(False)
			Me.Pnl_Dmy0861.PerformLayout()
			Me.Pnl_Dmy0860.ResumeLayout(False)
			Me.Pnl_Dmy0860.PerformLayout()
			Me.Pnl_Dmy0858.ResumeLayout(False)
			Me.Pnl_Dmy0856.ResumeLayout(False)
			Me.Pnl_Dmy0856.PerformLayout()
			Me.Pnl_Dmy0855.ResumeLayout(False)
			Me.Pnl_Dmy0855.PerformLayout()
			Me.Pnl_Dmy0854.ResumeLayout(False)
			Me.Pnl_Dmy0854.PerformLayout()
			Me.Pnl_Dmy0853.ResumeLayout(False)
			Me.Pnl_Dmy0853.PerformLayout()
			Me.Pnl_Dmy0852.ResumeLayout(False)
			Me.Pnl_Dmy0852.PerformLayout()
			Me.Pnl_Dmy0851.ResumeLayout(False)
			Me.Pnl_Dmy0851.PerformLayout()
			Me.Tab_P083.ResumeLayout(False)
			Me.GroupBox5.ResumeLayout(False)
			Me.GroupBox5.PerformLayout()
			Me.Tab_C009.ResumeLayout(False)
			Me.Tab_P090.ResumeLayout(False)
			Me.GroupBox31.ResumeLayout(False)
			Me.GroupBox31.PerformLayout()
			Me.GroupBox21.ResumeLayout(False)
			Me.GroupBox21.PerformLayout()
			CType(Me.Pic_gm0900, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.Pic_gm0911, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.Pic_gm0910, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.Pic_gm0902, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.Pic_gm0901, System.ComponentModel.ISupportInitialize).EndInit()
			Me.Tab_P091.ResumeLayout(False)
			Me.Tab_P091.PerformLayout()
			CType(Me.Pic_gm0100, System.ComponentModel.ISupportInitialize).EndInit()
			Me.Tab_C010.ResumeLayout(False)
			Me.Tab_P100.ResumeLayout(False)
			Me.GroupBox42.ResumeLayout(False)
			Me.GroupBox42.PerformLayout()
			Me.GroupBox41.ResumeLayout(False)
			Me.GroupBox41.PerformLayout()
			Me.GroupBox40.ResumeLayout(False)
			Me.GroupBox40.PerformLayout()
			Me.GroupBox39.ResumeLayout(False)
			Me.GroupBox39.PerformLayout()
			Me.Tab_P101.ResumeLayout(False)
			Me.Panel3.ResumeLayout(False)
			Me.Panel3.PerformLayout()
			Me.GroupBox44.ResumeLayout(False)
			Me.GroupBox44.PerformLayout()
			Me.GroupBox45.ResumeLayout(False)
			Me.GroupBox45.PerformLayout()
			Me.GroupBox46.ResumeLayout(False)
			Me.GroupBox46.PerformLayout()
			Me.Tab_P102.ResumeLayout(False)
			Me.MenuStrip1.ResumeLayout(False)
			Me.MenuStrip1.PerformLayout()
			Me.ToolStrip1.ResumeLayout(False)
			Me.ToolStrip1.PerformLayout()
			Me.ToolStrip2.ResumeLayout(False)
			Me.ToolStrip2.PerformLayout()
			Me.ContextMenuStrip1.ResumeLayout(False)
			Me.StatusStrip1.ResumeLayout(False)
			Me.StatusStrip1.PerformLayout()
			CType(Me.GridofHoro1, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.GridofHoro0, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.GridofHoroLen, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.GridofTKNum3, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.GridofTKNum2, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.GridofPil_Mode, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.GridofCmby0, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.GridofCmby1, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.GridofCombi0, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.GridofCombi1, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.GridofGLength, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.GridofUkSKj, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.GridofTKNum1, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.GridofTKNum0, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.GridofPile1, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.GridofPile0, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.GridofDoso, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.GridofKuiSun, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.GridofFsk, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.GridofT_Horo3, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.GridofT_Horo2, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.GridofT_Horo1, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.GridofT_Horo0, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.GridofTKList, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.GridofDMN, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.GridofTKPos, System.ComponentModel.ISupportInitialize).EndInit()
			Me.ResumeLayout(False)
			Me.PerformLayout()

		End Sub
#End Region
	End Class
End Namespace
