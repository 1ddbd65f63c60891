using System.Diagnostics;
using System.Windows.Forms;
using System.Data.SqlClient;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.Compatibility.VB6;
using System.Runtime.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;

namespace HAN00020
{
    public partial class frm_Main : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.Panel Panel1
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Panel1;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Panel1 = value;
			}
		}
        internal virtual System.Windows.Forms.Button CmdFkey12
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _CmdFkey12;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				if (_CmdFkey12 != null) {
					_CmdFkey12.Click -= CmdFkey_Click;
				}
				_CmdFkey12 = value;
				if (_CmdFkey12 != null) {
					_CmdFkey12.Click += CmdFkey_Click;
				}
			}
		}
        internal virtual System.Windows.Forms.Button CmdFkey11
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _CmdFkey11;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				if (_CmdFkey11 != null) {
					_CmdFkey11.Click -= CmdFkey_Click;
				}
				_CmdFkey11 = value;
				if (_CmdFkey11 != null) {
					_CmdFkey11.Click += CmdFkey_Click;
				}
			}
		}
        internal virtual System.Windows.Forms.Button CmdFkey10
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _CmdFkey10;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				if (_CmdFkey10 != null) {
					_CmdFkey10.Click -= CmdFkey_Click;
				}
				_CmdFkey10 = value;
				if (_CmdFkey10 != null) {
					_CmdFkey10.Click += CmdFkey_Click;
				}
			}
		}
        internal virtual System.Windows.Forms.Button CmdFkey9
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _CmdFkey9;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				if (_CmdFkey9 != null) {
					_CmdFkey9.Click -= CmdFkey_Click;
				}
				_CmdFkey9 = value;
				if (_CmdFkey9 != null) {
					_CmdFkey9.Click += CmdFkey_Click;
				}
			}
		}
        internal virtual System.Windows.Forms.Button CmdFkey8
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _CmdFkey8;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				if (_CmdFkey8 != null) {
					_CmdFkey8.Click -= CmdFkey_Click;
				}
				_CmdFkey8 = value;
				if (_CmdFkey8 != null) {
					_CmdFkey8.Click += CmdFkey_Click;
				}
			}
		}
        internal virtual System.Windows.Forms.Button CmdFkey7
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _CmdFkey7;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				if (_CmdFkey7 != null) {
					_CmdFkey7.Click -= CmdFkey_Click;
				}
				_CmdFkey7 = value;
				if (_CmdFkey7 != null) {
					_CmdFkey7.Click += CmdFkey_Click;
				}
			}
		}
        internal virtual System.Windows.Forms.Button CmdFkey6
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _CmdFkey6;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				if (_CmdFkey6 != null) {
					_CmdFkey6.Click -= CmdFkey_Click;
				}
				_CmdFkey6 = value;
				if (_CmdFkey6 != null) {
					_CmdFkey6.Click += CmdFkey_Click;
				}
			}
		}
        internal virtual System.Windows.Forms.Button CmdFkey5
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _CmdFkey5;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				if (_CmdFkey5 != null) {
					_CmdFkey5.Click -= CmdFkey_Click;
				}
				_CmdFkey5 = value;
				if (_CmdFkey5 != null) {
					_CmdFkey5.Click += CmdFkey_Click;
				}
			}
		}
        internal virtual System.Windows.Forms.Button CmdFkey4
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _CmdFkey4;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				if (_CmdFkey4 != null) {
					_CmdFkey4.Click -= CmdFkey_Click;
				}
				_CmdFkey4 = value;
				if (_CmdFkey4 != null) {
					_CmdFkey4.Click += CmdFkey_Click;
				}
			}
		}
        internal virtual System.Windows.Forms.Button CmdFkey3
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _CmdFkey3;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				if (_CmdFkey3 != null) {
					_CmdFkey3.Click -= CmdFkey_Click;
				}
				_CmdFkey3 = value;
				if (_CmdFkey3 != null) {
					_CmdFkey3.Click += CmdFkey_Click;
				}
			}
		}
        internal virtual System.Windows.Forms.Button CmdFkey2
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _CmdFkey2;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				if (_CmdFkey2 != null) {
					_CmdFkey2.Click -= CmdFkey_Click;
				}
				_CmdFkey2 = value;
				if (_CmdFkey2 != null) {
					_CmdFkey2.Click += CmdFkey_Click;
				}
			}
		}
        internal virtual System.Windows.Forms.Button CmdFkey1
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _CmdFkey1;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				if (_CmdFkey1 != null) {
					_CmdFkey1.Click -= CmdFkey_Click;
				}
				_CmdFkey1 = value;
				if (_CmdFkey1 != null) {
					_CmdFkey1.Click += CmdFkey_Click;
				}
			}
		}
        internal virtual System.Windows.Forms.Label lblTitle
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _lblTitle;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_lblTitle = value;
			}
		}
        internal virtual System.Windows.Forms.TextBox txtHINMEI_KANA
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtHINMEI_KANA;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				if (_txtHINMEI_KANA != null) {
					_txtHINMEI_KANA.KeyPress -= S_EnterKeyToNextControl;
					_txtHINMEI_KANA.Enter -= S_SelectAllEnter;
					_txtHINMEI_KANA.GotFocus -= txtImeControl_GotFocus;
				}
				_txtHINMEI_KANA = value;
				if (_txtHINMEI_KANA != null) {
					_txtHINMEI_KANA.KeyPress += S_EnterKeyToNextControl;
					_txtHINMEI_KANA.Enter += S_SelectAllEnter;
					_txtHINMEI_KANA.GotFocus += txtImeControl_GotFocus;
				}
			}
        }
        internal virtual System.Windows.Forms.TextBox txtPRICE
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtPRICE;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				if (_txtPRICE != null) {
					_txtPRICE.KeyPress -= S_EnterKeyToNextControl;
					_txtPRICE.Enter -= S_SelectAllEnter;
					_txtPRICE.GotFocus -= txtImeControl_GotFocus;
				}
				_txtPRICE = value;
				if (_txtPRICE != null) {
					_txtPRICE.KeyPress += S_EnterKeyToNextControl;
					_txtPRICE.Enter += S_SelectAllEnter;
					_txtPRICE.GotFocus += txtImeControl_GotFocus;
				}
			}
        }
        internal virtual System.Windows.Forms.Label Label2
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label2;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label2 = value;
			}
		}
        internal virtual System.Windows.Forms.Label Label3
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label3;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label3 = value;
			}
		}
        internal virtual System.Windows.Forms.Label Label4
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label4;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label4 = value;
			}
		}
        internal virtual System.Windows.Forms.TextBox txtCreateInfo
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtCreateInfo;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_txtCreateInfo = value;
			}
		}
        internal virtual System.Windows.Forms.Label lblInfo
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _lblInfo;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_lblInfo = value;
			}
		}
        internal virtual System.Windows.Forms.TextBox txtHINMEI_NOTE
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtHINMEI_NOTE;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				if (_txtHINMEI_NOTE != null) {
					_txtHINMEI_NOTE.KeyPress -= S_EnterKeyToNextControl;
					_txtHINMEI_NOTE.Enter -= S_SelectAllEnter;
					_txtHINMEI_NOTE.GotFocus -= txtImeControl_GotFocus;
				}
				_txtHINMEI_NOTE = value;
				if (_txtHINMEI_NOTE != null) {
					_txtHINMEI_NOTE.KeyPress += S_EnterKeyToNextControl;
					_txtHINMEI_NOTE.Enter += S_SelectAllEnter;
					_txtHINMEI_NOTE.GotFocus += txtImeControl_GotFocus;
				}
			}
        }
        internal virtual System.Windows.Forms.Label Label5
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label5;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label5 = value;
			}
		}
        internal virtual System.Windows.Forms.TextBox txtCode
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtCode;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_txtCode = value;
			}
		}
        internal virtual System.Windows.Forms.Label Label13
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label13;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label13 = value;
			}
		}
        internal virtual System.Windows.Forms.TextBox txtSP_PRICE1
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtSP_PRICE1;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				if (_txtSP_PRICE1 != null) {
					_txtSP_PRICE1.KeyPress -= S_EnterKeyToNextControl;
					_txtSP_PRICE1.Enter -= S_SelectAllEnter;
					_txtSP_PRICE1.GotFocus -= txtImeControl_GotFocus;
				}
				_txtSP_PRICE1 = value;
				if (_txtSP_PRICE1 != null) {
					_txtSP_PRICE1.KeyPress += S_EnterKeyToNextControl;
					_txtSP_PRICE1.Enter += S_SelectAllEnter;
					_txtSP_PRICE1.GotFocus += txtImeControl_GotFocus;
				}
			}
        }
        internal virtual System.Windows.Forms.TextBox txtGENKA
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtGENKA;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				if (_txtGENKA != null) {
					_txtGENKA.KeyPress -= S_EnterKeyToNextControl;
					_txtGENKA.Enter -= S_SelectAllEnter;
					_txtGENKA.GotFocus -= txtImeControl_GotFocus;
				}
				_txtGENKA = value;
				if (_txtGENKA != null) {
					_txtGENKA.KeyPress += S_EnterKeyToNextControl;
					_txtGENKA.Enter += S_SelectAllEnter;
					_txtGENKA.GotFocus += txtImeControl_GotFocus;
				}
			}
        }
        internal virtual System.Windows.Forms.Label Label16
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label16;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label16 = value;
			}
		}
        internal virtual System.Windows.Forms.TextBox txtHINMEI_HIDE
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtHINMEI_HIDE;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				if (_txtHINMEI_HIDE != null) {
					_txtHINMEI_HIDE.KeyPress -= S_EnterKeyToNextControl;
					_txtHINMEI_HIDE.Enter -= S_SelectAllEnter;
					_txtHINMEI_HIDE.GotFocus -= txtImeControl_GotFocus;
				}
				_txtHINMEI_HIDE = value;
				if (_txtHINMEI_HIDE != null) {
					_txtHINMEI_HIDE.KeyPress += S_EnterKeyToNextControl;
					_txtHINMEI_HIDE.Enter += S_SelectAllEnter;
					_txtHINMEI_HIDE.GotFocus += txtImeControl_GotFocus;
				}
			}
        }
        internal virtual System.Windows.Forms.TextBox txtMIN_UNIT
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtMIN_UNIT;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				if (_txtMIN_UNIT != null) {
					_txtMIN_UNIT.KeyPress -= S_EnterKeyToNextControl;
					_txtMIN_UNIT.Enter -= S_SelectAllEnter;
					_txtMIN_UNIT.GotFocus -= txtImeControl_GotFocus;
				}
				_txtMIN_UNIT = value;
				if (_txtMIN_UNIT != null) {
					_txtMIN_UNIT.KeyPress += S_EnterKeyToNextControl;
					_txtMIN_UNIT.Enter += S_SelectAllEnter;
					_txtMIN_UNIT.GotFocus += txtImeControl_GotFocus;
				}
			}
        }
        internal virtual System.Windows.Forms.Label Label18
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label18;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label18 = value;
			}
		}
        internal virtual System.Windows.Forms.Label Label15
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label15;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label15 = value;
			}
		}
        internal virtual System.Windows.Forms.TextBox txtSortId
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtSortId;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				if (_txtSortId != null) {
					_txtSortId.KeyPress -= S_EnterKeyToNextControl;
					_txtSortId.KeyPress -= S_EnterKeyToNextControl;
					_txtSortId.Enter -= S_SelectAllEnter;
					_txtSortId.GotFocus -= txtImeControl_GotFocus;
				}
				_txtSortId = value;
				if (_txtSortId != null) {
					_txtSortId.KeyPress += S_EnterKeyToNextControl;
					_txtSortId.KeyPress += S_EnterKeyToNextControl;
					_txtSortId.Enter += S_SelectAllEnter;
					_txtSortId.GotFocus += txtImeControl_GotFocus;
				}
			}
        }
        internal virtual System.Windows.Forms.Label lblSHITEI_RPT1
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _lblSHITEI_RPT1;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_lblSHITEI_RPT1 = value;
			}
		}
        internal virtual System.Windows.Forms.TextBox txtDeleteFlg
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtDeleteFlg;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_txtDeleteFlg = value;
			}
		}
        internal virtual System.Windows.Forms.TextBox txtSP_PRICE2
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtSP_PRICE2;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				if (_txtSP_PRICE2 != null) {
					_txtSP_PRICE2.KeyPress -= S_EnterKeyToNextControl;
					_txtSP_PRICE2.Enter -= S_SelectAllEnter;
					_txtSP_PRICE2.GotFocus -= txtImeControl_GotFocus;
				}
				_txtSP_PRICE2 = value;
				if (_txtSP_PRICE2 != null) {
					_txtSP_PRICE2.KeyPress += S_EnterKeyToNextControl;
					_txtSP_PRICE2.Enter += S_SelectAllEnter;
					_txtSP_PRICE2.GotFocus += txtImeControl_GotFocus;
				}
			}
        }
        internal virtual System.Windows.Forms.TextBox txtTaxRitsu
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _txtTaxRitsu;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				if (_txtTaxRitsu != null) {
					_txtTaxRitsu.KeyPress -= S_EnterKeyToNextControl;
					_txtTaxRitsu.Enter -= S_SelectAllEnter;
					_txtTaxRitsu.GotFocus -= txtImeControl_GotFocus;
				}
				_txtTaxRitsu = value;
				if (_txtTaxRitsu != null) {
					_txtTaxRitsu.KeyPress += S_EnterKeyToNextControl;
					_txtTaxRitsu.Enter += S_SelectAllEnter;
					_txtTaxRitsu.GotFocus += txtImeControl_GotFocus;
				}
			}
        }
        internal virtual System.Windows.Forms.Label Label25
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label25;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label25 = value;
			}
		}
        internal virtual System.Windows.Forms.Label Label27
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label27;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label27 = value;
			}
		}
        internal virtual System.Windows.Forms.ComboBox CmbKazeiKbn
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _CmbKazeiKbn;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				if (_CmbKazeiKbn != null) {
					_CmbKazeiKbn.KeyPress -= S_EnterKeyToNextControl;
					_CmbKazeiKbn.SelectedIndexChanged -= CmbKazeiKbn_SelectedIndexChanged;
				}
				_CmbKazeiKbn = value;
				if (_CmbKazeiKbn != null) {
					_CmbKazeiKbn.KeyPress += S_EnterKeyToNextControl;
					_CmbKazeiKbn.SelectedIndexChanged += CmbKazeiKbn_SelectedIndexChanged;
				}
			}
        }
        internal virtual System.Windows.Forms.Label Label28
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label28;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label28 = value;
			}
		}
        internal virtual System.Windows.Forms.Label lblAtenaOutKbn
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _lblAtenaOutKbn;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_lblAtenaOutKbn = value;
			}
		}
        internal virtual System.Windows.Forms.Label lblAtenaOutKbn2
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _lblAtenaOutKbn2;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_lblAtenaOutKbn2 = value;
			}
		}
        internal virtual System.Windows.Forms.ComboBox CmbMAX_SHOSU
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _CmbMAX_SHOSU;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				if (_CmbMAX_SHOSU != null) {
					_CmbMAX_SHOSU.KeyPress -= S_EnterKeyToNextControl;
				}
				_CmbMAX_SHOSU = value;
				if (_CmbMAX_SHOSU != null) {
					_CmbMAX_SHOSU.KeyPress += S_EnterKeyToNextControl;
				}
			}
        }
        internal virtual System.Windows.Forms.Label Label1
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _Label1;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				_Label1 = value;
			}
		}
        internal virtual System.Windows.Forms.ComboBox CmbUnit
        {
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return _CmbUnit;
			}
			[MethodImpl(MethodImplOptions.Synchronized), System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				if (_CmbUnit != null) {
					_CmbUnit.KeyPress -= S_EnterKeyToNextControl;
				}
				_CmbUnit = value;
				if (_CmbUnit != null) {
					_CmbUnit.KeyPress += S_EnterKeyToNextControl;
				}
			}
        }
    }
}
