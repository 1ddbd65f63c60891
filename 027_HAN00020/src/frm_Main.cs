/*
 * Handles closing and function-key shortcuts for the main form. FormClosing refuses to close while
 * ObjShtEntryMode is 2 or 3. FormClosed shuts the Jet data file through ComMjOLE, deletes the
 * application-title ini file if it exists, and then disposes the form. KeyDown sends unmodified
 * F1–F12 to the matching enabled CmdFkey button, and sends F1–F5 with other modifiers to the
 * matching enabled BtnPic button.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace HAN00020
{
	public partial class frm_Main
	{
		//NO1868↓
		private void frm_Main_FormClosed(System.Object sender, System.Windows.Forms.FormClosedEventArgs e)
		{
			ComMjOLE.S_JetMdbCloseDataMdb();
			
			try {
				// Dir returns an empty string when nothing matches, so Kill runs only when the ini
				// file is present under the relative title-based name.
				if (Operators.CompareString(FileSystem.Dir(My.MyProject.Application.Info.Title + ".ini", global::Microsoft.VisualBasic.FileAttribute.Normal), "", false) != 0) {
					FileSystem.Kill(My.MyProject.Application.Info.Title + ".ini");
				}
			} catch (Exception ex) {
				// Any failure while checking or deleting the file is recorded and then cleared, so
				// closing still reaches Dispose.
				ProjectData.SetProjectError(ex);
				Exception ex2 = ex;
				
				ProjectData.ClearProjectError();
			}
			//NO1868↑
			Dispose();
		}
		//NO2229↓
		private void frm_Main_FormClosing(System.Object sender, System.Windows.Forms.FormClosingEventArgs e)
		{
			// Both comparisons are evaluated because this is the non-short-circuit operator, and
			// setting Cancel keeps the form open.
			if (ObjShtEntryMode == 2 | ObjShtEntryMode == 3) {
				e.Cancel = true;
				return;
			}
		}
		//NO2229↑
		
		private void frm_Main_KeyDown(System.Object sender, System.Windows.Forms.KeyEventArgs e)
		{
			short Shift;
			
			short KeyCode = Convert.ToInt16(e.KeyCode);
			// The modifier bits sit above bit 16 of KeyData. For example, Shift+F1 is 0x10070,
			// which divided by 0x10000 gives 1, while Control gives 2 and Alt gives 4.
			short Surface = Convert.ToInt16((int)e.KeyData / 0x10000);
			
			// Only Control on its own sets Shift to 1, so Ctrl+Shift falls to 0 here.
			if (e.Modifiers == Keys.Control) {
				Shift = 1;
			} else {
				Shift = 0;
			}
			
			if (Shift == 0) {
				if (Surface == 0) {
					// Key codes 112 to 123 are F1 to F12.
					switch (KeyCode) {
						case 112:
							if (CmdFkey1.Enabled) {
								CmdFkey_Click(this.CmdFkey1, e);
							}
							
							break;
						case 113:
							if (CmdFkey2.Enabled) {
								CmdFkey_Click(this.CmdFkey2, e);
							}
							
							break;
						case 114:
							if (CmdFkey3.Enabled) {
								CmdFkey_Click(this.CmdFkey3, e);
							}
							
							break;
						case 115:
							if (CmdFkey4.Enabled) {
								CmdFkey_Click(this.CmdFkey4, e);
							}
							
							break;
						case 116:
							if (CmdFkey5.Enabled) {
								CmdFkey_Click(this.CmdFkey5, e);
							}
							
							break;
						case 117:
							if (CmdFkey6.Enabled) {
								CmdFkey_Click(this.CmdFkey6, e);
							}
							
							break;
						case 118:
							if (CmdFkey7.Enabled) {
								CmdFkey_Click(this.CmdFkey7, e);
							}
							
							break;
						case 119:
							if (CmdFkey8.Enabled) {
								CmdFkey_Click(this.CmdFkey8, e);
							}
							
							break;
						case 120:
							if (CmdFkey9.Enabled) {
								CmdFkey_Click(this.CmdFkey9, e);
							}
							
							break;
						case 121:
							if (CmdFkey10.Enabled) {
								// F10 goes to S_CmdF10KeyRun instead of CmdFkey_Click.
								S_CmdF10KeyRun();
							}
							
							break;
						case 122:
							if (CmdFkey11.Enabled) {
								CmdFkey_Click(this.CmdFkey11, e);
							}
							
							break;
						case 123:
							if (CmdFkey12.Enabled) {
								CmdFkey_Click(this.CmdFkey12, e);
							}
							
							break;
					}
				} else {
					// This branch covers any modifier mix other than Control alone, such as Shift
					// (1), Alt (4) or Ctrl+Shift (3).
					switch (KeyCode) {
						case 112:
							//印刷
							if (BtnPic1.Enabled) {
								BtnPic_Click(this.BtnPic1, e);
							}
							break;
						case 113:
							//区分変更
							if (BtnPic2.Enabled) {
								BtnPic_Click(this.BtnPic2, e);
							}
							
							break;
						case 114:
							
							if (BtnPic3.Enabled) {
								BtnPic_Click(this.BtnPic3, e);
							}
							break;
						case 115:
							//取出し
							if (BtnPic4.Enabled) {
								BtnPic_Click(this.BtnPic4, e);
							}
							break;
						case 116:
							//取消し
							if (BtnPic5.Enabled) {
								BtnPic_Click(this.BtnPic5, e);
							}
							break;
						case 117:
							
							break;
						case 118:
							
							break;
						case 119:
							
							break;
					}
				}
			} else if (Surface == 2) {
				switch (KeyCode) {
					case 123:
						break;
					case 112:
						
						break;
					case 113:
						
						break;
					case 114:
						
						break;
					case 115:
						
						break;
					case 116:
						
						break;
					case 117:
						
						break;
					case 118:
						
						break;
					case 119:
						
						break;
					case 120:
						
						break;
					case 121:
						
						break;
					case 122:
						
						break;
					default:
						
						break;
				}
			}
			
		}
	}
}
