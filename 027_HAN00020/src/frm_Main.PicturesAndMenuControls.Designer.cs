namespace HAN00020
{
	public partial class frm_Main : System.Windows.Forms.Form
	{
		#region Windows フォーム デザイナによって生成されたコード
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual System.Windows.Forms.Label Label6 {
			get { return _Label6; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label6 = value; }
		}
		internal virtual System.Windows.Forms.ComboBox CmbTaxHoho {
			get { return _CmbTaxHoho; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				if (_CmbTaxHoho != null) {
					_CmbTaxHoho.KeyPress -= S_EnterKeyToNextControl;
				}
				_CmbTaxHoho = value;
				if (_CmbTaxHoho != null) {
					_CmbTaxHoho.KeyPress += S_EnterKeyToNextControl;
				}
			}
		}
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual System.Windows.Forms.Label Label7 {
			get { return _Label7; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label7 = value; }
		}
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual System.Windows.Forms.GroupBox GrpZikoKanriKbn {
			get { return _GrpZikoKanriKbn; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _GrpZikoKanriKbn = value; }
		}
		internal virtual System.Windows.Forms.RadioButton RbtnZikoKanriKbn1 {
			get { return _RbtnZikoKanriKbn1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				if (_RbtnZikoKanriKbn1 != null) {
					_RbtnZikoKanriKbn1.KeyPress -= S_EnterKeyToNextControl;
				}
				_RbtnZikoKanriKbn1 = value;
				if (_RbtnZikoKanriKbn1 != null) {
					_RbtnZikoKanriKbn1.KeyPress += S_EnterKeyToNextControl;
				}
			}
		}
		internal virtual System.Windows.Forms.RadioButton RbtnZikoKanriKbn0 {
			get { return _RbtnZikoKanriKbn0; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				if (_RbtnZikoKanriKbn0 != null) {
					_RbtnZikoKanriKbn0.KeyPress -= S_EnterKeyToNextControl;
				}
				_RbtnZikoKanriKbn0 = value;
				if (_RbtnZikoKanriKbn0 != null) {
					_RbtnZikoKanriKbn0.KeyPress += S_EnterKeyToNextControl;
				}
			}
		}
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual System.Windows.Forms.Panel PanelPic {
			get { return _PanelPic; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _PanelPic = value; }
		}
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual System.Windows.Forms.PictureBox PicImage1 {
			get { return _PicImage1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _PicImage1 = value; }
		}
		internal virtual System.Windows.Forms.Button BtnPic5 {
			get { return _BtnPic5; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				if (_BtnPic5 != null) {
					_BtnPic5.Click -= BtnPic_Click;
				}
				_BtnPic5 = value;
				if (_BtnPic5 != null) {
					_BtnPic5.Click += BtnPic_Click;
				}
			}
		}
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual System.Windows.Forms.PictureBox PicImage5 {
			get { return _PicImage5; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _PicImage5 = value; }
		}
		internal virtual System.Windows.Forms.Button BtnPic4 {
			get { return _BtnPic4; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				if (_BtnPic4 != null) {
					_BtnPic4.Click -= BtnPic_Click;
				}
				_BtnPic4 = value;
				if (_BtnPic4 != null) {
					_BtnPic4.Click += BtnPic_Click;
				}
			}
		}
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual System.Windows.Forms.PictureBox PicImage4 {
			get { return _PicImage4; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _PicImage4 = value; }
		}
		internal virtual System.Windows.Forms.Button BtnPic3 {
			get { return _BtnPic3; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				if (_BtnPic3 != null) {
					_BtnPic3.Click -= BtnPic_Click;
				}
				_BtnPic3 = value;
				if (_BtnPic3 != null) {
					_BtnPic3.Click += BtnPic_Click;
				}
			}
		}
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual System.Windows.Forms.PictureBox PicImage3 {
			get { return _PicImage3; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _PicImage3 = value; }
		}
		internal virtual System.Windows.Forms.Button BtnPic2 {
			get { return _BtnPic2; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				if (_BtnPic2 != null) {
					_BtnPic2.Click -= BtnPic_Click;
				}
				_BtnPic2 = value;
				if (_BtnPic2 != null) {
					_BtnPic2.Click += BtnPic_Click;
				}
			}
		}
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual System.Windows.Forms.PictureBox PicImage2 {
			get { return _PicImage2; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _PicImage2 = value; }
		}
		internal virtual System.Windows.Forms.Button BtnPic1 {
			get { return _BtnPic1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				if (_BtnPic1 != null) {
					_BtnPic1.Click -= BtnPic_Click;
				}
				_BtnPic1 = value;
				if (_BtnPic1 != null) {
					_BtnPic1.Click += BtnPic_Click;
				}
			}
		}
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual System.Windows.Forms.Label lblPic5 {
			get { return _lblPic5; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _lblPic5 = value; }
		}
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual System.Windows.Forms.Label lblPic1 {
			get { return _lblPic1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _lblPic1 = value; }
		}
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual System.Windows.Forms.Label lblPic2 {
			get { return _lblPic2; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _lblPic2 = value; }
		}
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual System.Windows.Forms.Label lblPic3 {
			get { return _lblPic3; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _lblPic3 = value; }
		}
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual System.Windows.Forms.Label lblPic4 {
			get { return _lblPic4; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _lblPic4 = value; }
		}
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual System.Windows.Forms.Label lblBarCode {
			get { return _lblBarCode; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _lblBarCode = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtBarCode {
			get { return _txtBarCode; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				if (_txtBarCode != null) {
					_txtBarCode.KeyPress -= S_EnterKeyToNextControl;
					_txtBarCode.Enter -= S_SelectAllEnter;
					_txtBarCode.GotFocus -= txtImeControl_GotFocus;
				}
				_txtBarCode = value;
				if (_txtBarCode != null) {
					_txtBarCode.KeyPress += S_EnterKeyToNextControl;
					_txtBarCode.Enter += S_SelectAllEnter;
					_txtBarCode.GotFocus += txtImeControl_GotFocus;
				}
			}
		}
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual System.Windows.Forms.PictureBox PictureBox1 {
			get { return _PictureBox1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _PictureBox1 = value; }
		}
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual System.Windows.Forms.ToolTip ToolTip1 {
			get { return _ToolTip1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _ToolTip1 = value; }
		}
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual System.Windows.Forms.MenuStrip MenuStrip1 {
			get { return _MenuStrip1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _MenuStrip1 = value; }
		}
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual System.Windows.Forms.ToolStripMenuItem TSM_20 {
			get { return _TSM_20; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _TSM_20 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem TSM_21TankaChange {
			get { return _TSM_21TankaChange; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				if (_TSM_21TankaChange != null) {
					_TSM_21TankaChange.Click -= TSM_21TankaChange_Click;
				}
				_TSM_21TankaChange = value;
				if (_TSM_21TankaChange != null) {
					_TSM_21TankaChange.Click += TSM_21TankaChange_Click;
				}
			}
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem TSM_22ZaikoKanriKbnChange {
			get { return _TSM_22ZaikoKanriKbnChange; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				if (_TSM_22ZaikoKanriKbnChange != null) {
					_TSM_22ZaikoKanriKbnChange.Click -= TSM_21TankaChange_Click;
				}
				_TSM_22ZaikoKanriKbnChange = value;
				if (_TSM_22ZaikoKanriKbnChange != null) {
					_TSM_22ZaikoKanriKbnChange.Click += TSM_21TankaChange_Click;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtHINMEI {
			get { return _txtHINMEI; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				if (_txtHINMEI != null) {
					_txtHINMEI.KeyPress -= S_EnterKeyToNextControl;
					_txtHINMEI.Enter -= S_SelectAllEnter;
					_txtHINMEI.GotFocus -= txtImeControl_GotFocus;
					_txtHINMEI.TextChanged -= TextBox_TextChanged;
				}
				_txtHINMEI = value;
				if (_txtHINMEI != null) {
					_txtHINMEI.KeyPress += S_EnterKeyToNextControl;
					_txtHINMEI.Enter += S_SelectAllEnter;
					_txtHINMEI.GotFocus += txtImeControl_GotFocus;
					_txtHINMEI.TextChanged += TextBox_TextChanged;
				}
			}
		}
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual System.Windows.Forms.Label Label1x {
			get { return _Label1x; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label1x = value; }
		}
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual System.Windows.Forms.Label Label56 {
			get { return _Label56; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label56 = value; }
		}
		internal virtual System.Windows.Forms.ComboBox CmbGrp1 {
			get { return _CmbGrp1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				if (_CmbGrp1 != null) {
					_CmbGrp1.KeyPress -= S_EnterKeyToNextControl;
				}
				_CmbGrp1 = value;
				if (_CmbGrp1 != null) {
					_CmbGrp1.KeyPress += S_EnterKeyToNextControl;
				}
			}
		}
		[System.Diagnostics.DebuggerNonUserCode()]
		internal virtual System.Windows.Forms.Label Label23 {
			get { return _Label23; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label23 = value; }
		}
		internal virtual System.Windows.Forms.ComboBox CmbGrp2 {
			get { return _CmbGrp2; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				if (_CmbGrp2 != null) {
					_CmbGrp2.KeyPress -= S_EnterKeyToNextControl;
				}
				_CmbGrp2 = value;
				if (_CmbGrp2 != null) {
					_CmbGrp2.KeyPress += S_EnterKeyToNextControl;
				}
			}
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem TSM_23GetOtherData {
			get { return _TSM_23GetOtherData; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _TSM_23GetOtherData = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem TSM_23_1GetGoodsTextData {
			get { return _TSM_23_1GetGoodsTextData; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				if (_TSM_23_1GetGoodsTextData != null) {
					_TSM_23_1GetGoodsTextData.Click -= TSM_21TankaChange_Click;
				}
				_TSM_23_1GetGoodsTextData = value;
				if (_TSM_23_1GetGoodsTextData != null) {
					_TSM_23_1GetGoodsTextData.Click += TSM_21TankaChange_Click;
				}
			}
		}
		private ClsComMjIMEcontrol.Furigana clsTextBox1Furi {
			get { return _clsTextBox1Furi; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				if (_clsTextBox1Furi != null) {
					_clsTextBox1Furi.Converted -= clsFurigana_Converted;
				}
				_clsTextBox1Furi = value;
				if (_clsTextBox1Furi != null) {
					_clsTextBox1Furi.Converted += clsFurigana_Converted;
				}
			}
		}
		#endregion
	}
}
