/*
 * Shows a drop-down of units for a scene and writes the picked unit number back through the base
 * class's data calls. RefreshList pulls unit records in batches from a native DLL, decodes each
 * one with getUnitTitleIdent, filters them by ident text, category, unit-number range and disabled
 * flag, and lists them as "number.title". ItemNo turns the selected text back into a unit number.
 * A user pick goes to TrySetData; when that fails, the stored value is read back and the box turns
 * red. Colours follow whether the parameter is editable or has a variable assigned.
 */
using System;
using System.Drawing;
using System.Collections;
using System.ComponentModel;
using System.Windows.Forms;
using System.Threading;
using System.Runtime.InteropServices;

namespace FZ_CustomControl
{
	/// <summary>
	/// UnitComboBox の概要の説明です。
	/// </summary>
	public class UnitComboBox : ControlBase
	{
		private string	filter_itemname				= "";

		private int		min_unitno					= -1;
		private int		max_unitno					= -1;

		private int		filter_category				= 0;

		private int[]	filter_categories			= null;

		private bool	_refreshenabled				= true;

		private bool	refreshing					= false;

		private bool	support_nothing				= false;
		private string	str_nothing					= "";
		private string	str_def_nothing				= "";

		private int		sceneNo						= -1;
		private bool	FirstTime					= true;

		private System.Drawing.Color defaultColor = Color.Empty;

		/// <summary>
		/// Backing delegate for SelectedIndexChanged. It is raised only after a user pick has been
		/// written, not on every change of the inner combo.
		/// </summary>
		private event System.EventHandler be;
		public event System.EventHandler SelectedIndexChanged
		{
			add
			{
				be = (System.EventHandler)System.Delegate.Combine(be, value);
			}
			remove
			{
				be = (System.EventHandler)System.Delegate.Remove(be, value);
			}
		}

		private System.ComponentModel.IContainer components;
		private ComboBox cmbUnit;
		private System.Windows.Forms.Timer timFirst;
		

		public Font Font
		{
			get{ return cmbUnit.Font; }
			set{ cmbUnit.Font = value; }
		}

		public int MinUnitNo
		{
			get{ return min_unitno; }
			set
			{
				if( min_unitno != value )
				{
					min_unitno = value;
					RefreshList();
				}
			}
		}

		public int MaxUnitNo
		{
			get{ return max_unitno; }
			set
			{
				if( max_unitno != value )
				{
					max_unitno = value;
					RefreshList();
				}
			}
		}

        [DllImport("FZ-VBSupport.dll", CharSet = CharSet.Unicode)]
        private extern static int GetUnitTitleAndItemIdentEx0(int sceneNo, ref int totalUnitCount, ref int unitCount, ref System.IntPtr data);

        [DllImport("FZ-VBSupport.dll", CharSet = CharSet.Unicode)]
        private extern static int GetUnitTitleAndItemIdentEx1(int sceneNo, int unitNo, ref int unitCount, System.IntPtr data);

        [DllImport("FZ-VBSupport.dll", CharSet = CharSet.Unicode)]
        private extern static int GetUnitTitleAndItemIdentEx2(System.IntPtr data);

        private int getUnitTitleIdent(ref System.IntPtr buff, out string Title, out string Ident, out int Disabled)
		{
            Title = Marshal.PtrToStringUni(buff);
            // Each string is null-terminated UTF-16, so the pointer moves two bytes per character
            // plus two for the terminator; a title "AB" moves it 6 bytes.
            buff = new System.IntPtr(buff.ToInt64() + Title.Length * 2 + 2);
            Ident = Marshal.PtrToStringUni(buff);
            buff = new System.IntPtr(buff.ToInt64() + Ident.Length * 2 + 2);

			int             len = 0;	//0000-00FF:artif count
			int             wal = 0;	//0000-8000:(invalid) 0000-0100:(invalid)

            // A 16-bit flag word follows. Its low byte is read as a count and bit 8 marks the unit
            // disabled; for example 0x0105 gives count 5 and Disabled 1.
            len = Marshal.ReadInt16(buff);
            buff = new System.IntPtr(buff.ToInt64() + 2);

            wal = len & 255;
            Disabled										= ((len & 256) == 0) ? 0 : 1;

            // When the count is nonzero, one 32-bit value follows. It is stepped over so buff ends
            // at the next record.
            if (wal != 0)
			{
                int e = Marshal.ReadInt32(buff);
                buff = new System.IntPtr(buff.ToInt64() + 4);
            }

			return 0;
		}

		public string ItemName
		{
			// Built from the list position, not the number in the text, so it differs from ItemNo
			// when filtering or the nothing entry shifts items.
			get{ return "Unit."+cmbUnit.SelectedIndex.ToString(); }
		}

		public string ItemTitle
		{
			get{ return "Unit."+cmbUnit.SelectedIndex.ToString(); }
		}

		public string FilterItemName
		{
			get{ return filter_itemname; }
			set
			{
				if( value != null )
				{
					filter_itemname = value;
					RefreshList();
				}
			}
		}

		public int FilterCategory
		{
			get{ return filter_category; }
			set
			{
				if( filter_category != value )
				{
					filter_category = value;
					RefreshList();
				}
			}
		}

		public int[] FilterCategories
		{
			get{ return filter_categories; }
			// Unlike the other filters, setting this does not rebuild the list; RefreshList must
			// run afterwards to apply it.
			set{ filter_categories = value; }
		}

		public bool RefreshEnabled
		{
			get{ return _refreshenabled; }
			set
			{
				_refreshenabled = value;
				// Turning refresh back on rebuilds at once, catching up on filter changes made
				// while it was off.
				if( _refreshenabled ){ RefreshList(); }
			}
		}

		public int ItemNo
		{
			get
			{
				int				no;

				try
				{
					string				instr;
					string[]			strs;

					instr	= cmbUnit.Text;
					// Disabled units are listed with a leading '*', which is dropped before
					// parsing. Empty text makes instr[0] throw, and that gives -1, as does the
					// nothing entry.
					if( instr[0] == '*' )
					{
						instr = cmbUnit.Text.Substring(1);
					}

					strs	= instr.Split('.');
					// Only the text before the first '.' counts: "*12.Search" gives 12.
					no		= int.Parse( strs[0] );
				}
				catch
				{
					no = -1;
				}

				return no;
			}
			set
			{
				if( ItemNo != value )
				{
					// If the timer's first refresh has not run yet, the list is filled first so
					// there is something to select.
					if( FirstTime ) RefreshList();
					try
					{
						if( support_nothing && value == -1 )
						{
							cmbUnit.SelectedIndex = 0;
						}
						else
						{
							// Matching on "value." keeps 1 from matching "12.Edge". Setting
							// SelectedIndex raises cmbUnit_SelectedIndexChanged, which writes the
							// value.
							string findstr = value.ToString()+".";
							for( int i=0; i<cmbUnit.Items.Count; i++ )
							{
								if( cmbUnit.Items[i].ToString().Replace("*","").IndexOf(findstr) == 0 )
								{
									cmbUnit.SelectedIndex = i;
									break;
								}
							}
						}
					}
					catch{}
				}
			}
		}

		public int SelectedIndex
		{
			get{ return cmbUnit.SelectedIndex; }
		}

		public bool SupportNothing
		{
			get{	return support_nothing; }
			set
			{
				if( support_nothing != value )
				{
					support_nothing = value;
					RefreshList();
				}
			}
		}

		public string NothingString
		{
			get
			{
				if( this.Site != null && this.Site.DesignMode )
				{
					return str_nothing;
				}
				else
				{
					// At run time a null or empty custom string falls back to the text loaded in
					// GetDataProc. In the designer the raw value is kept so it isn't saved as the
					// default.
					if( str_nothing == null ){ return str_def_nothing; }
					if( str_nothing != "" ){ return str_nothing; }
					return str_def_nothing;
				}
			}
			set
			{
				if( value!=null && value != NothingString )
				{
					str_nothing = value;
					RefreshList();
				}
			}
		}

		
		public int SceneNo
		{
			get{	return sceneNo; }
			set
			{
				if( sceneNo != value )
				{
					sceneNo = value;
					RefreshList();
				}
			}
		}


		
		public override string Text
		{
			get{ return cmbUnit.Text; }
		}

		public ComboBox.ObjectCollection Items
		{
			get{ return cmbUnit.Items; }
		}

		public UnitComboBox()
		{
			// Kept false while InitializeComponent runs, then set true so the 10 ms one-shot timer
			// fills the list unless a refresh happens first.
			FirstTime = false;

			// この呼び出しはデザイナに必要です。
			InitializeComponent();

			cmbUnit.FlatStyle			= FlatStyle.Popup;

			FirstTime = true;
			timFirst.Enabled = true;

            cmbUnit.DropDownStyle = ComboBoxStyle.DropDownList;
            cmbUnit.ContextMenu = null;
            this.ContextMenu = menu;
		}

		public void RefreshList()
		{
			if( !_refreshenabled ) return;

			if( this.Site != null && this.Site.DesignMode ) return;

			string			title = "",ident = "";

			ArrayList		names	= new ArrayList();

            ArrayList categories = new ArrayList();
            ArrayList unitnos = new ArrayList();
			bool execCategories = false;
			// Each listed category is looked up with GetUnitList, and what it puts in categories
			// is collected in names. Later, a unit ident found in names passes the filter.
			if (filter_categories != null && filter_categories.Length > 0)
			{
				foreach (int cat in filter_categories)
				{
					GetUnitList(cat, ref unitnos, ref categories);
					names.AddRange(categories);
				}
				execCategories = true;
			}

			// Marks the list as built so the startup timer won't rebuild it.
			FirstTime		= false;

			int				i,leng;
			int				unitCount = 0,allCount = 0;

			i			= 0;
			leng		= GetData( -1 );

            // refreshing makes cmbUnit_SelectedIndexChanged ignore the index changes caused by
            // clearing and refilling.
            refreshing = true;
            this.cmbUnit.Items.Clear();
            if (SupportNothing)
            {
                cmbUnit.Items.Add(NothingString);
            }
            refreshing = false;

            int res;
            int disabled;

            disabled = 0;

            IntPtr buff;
            IntPtr buffwk = new IntPtr(0);

            // Returns the total unit count, the count in the first batch and a buffer holding that
            // batch. On failure the list keeps at most the nothing entry.
            res = GetUnitTitleAndItemIdentEx0(sceneNo, ref allCount, ref unitCount, ref buffwk);
            if (res != 0)
            {
                allCount = 0;
                unitCount = 0;
                cmbUnit.SelectedIndex = -1;
                return;
            }

            buff = buffwk;

            System.Int32 iUI = 0;
            // iUI is the unit number of the first record in the current batch. With 25 units in
            // batches of 10, new batches load at i = 10 and 20, and the loop stops at i = 25.
            for (i = 0; ; )
            {
                if (i >= unitCount + iUI)
                {
                    if (allCount <= iUI + unitCount) break;
                    iUI = iUI + unitCount;
                    // The next batch is written into the same buffer, so buff is reset to its
                    // start.
                    if ((unitCount == 0) || (GetUnitTitleAndItemIdentEx1((int)sceneNo, iUI, ref unitCount, buffwk) != 0)) break;
                    buff = buffwk;
                }

                if (max_unitno >= 0 && i > max_unitno) break;

                try
                {
                    // Every record is decoded, even below min_unitno, because reading it is what
                    // moves buff to the next one. A read error sets an empty title, which ends the
                    // list.
                    res = getUnitTitleIdent(ref buff, out title, out ident, out disabled);
                }
                catch
                {
                    title = "";
                }

                if (i < min_unitno)
                {
                    i++;
                }
                else
                {
                    if (title == "") break;

                    bool flag = false;
                    // With no name filter and no categories, every unit is listed.
                    if (String.IsNullOrEmpty(FilterItemName) && !execCategories)
                    {
                        flag = true;
                    }

                    if (!flag && !String.IsNullOrEmpty(FilterItemName))
                    {
                        // Several names are separated by '|'. Each is matched as a
                        // case-insensitive substring of the ident, so "Search|Edge" accepts
                        // "EDGECODE".
                        string[] filterNames = FilterItemName.Split('|');
                        for (int j = 0; j < filterNames.Length; j++)
                        {
                            if (ident.ToUpper().IndexOf(filterNames[j].ToUpper()) >= 0)
                            {
                                flag = true;
                            }
                        }
                    }

                    // A unit whose ident is "*" is also admitted when its number equals the value
                    // read by GetData(-1).
                    if (!flag && ident == "*" && leng == i)
                    {
                        flag = true;
                    }

                    if (!flag)
                    {
                        //カテゴリ指定の場合
                        if (execCategories)
                        {
                            flag = names.Contains(ident);
                        }
                    }

                    if (flag)
                    {
                        if (disabled == 1)
                        {
                            this.cmbUnit.Items.Add("*" + i.ToString() + "." + title);
                        }
                        else
                        {
                            this.cmbUnit.Items.Add(i.ToString() + "." + title);
                        }
                    }
                    i++;
                }
            }

            // Gives the buffer back to the DLL after the last batch is read.
            GetUnitTitleAndItemIdentEx2(buffwk);

			refreshing = true;
			try
			{
				// Selects the first entry without writing data, because refreshing is set. An
				// empty list throws here, and that is ignored.
				cmbUnit.SelectedIndex			= 0;
			}
			catch{}
			refreshing = false;
		}

		protected override void OnPaint( PaintEventArgs e )
		{
			base.OnPaint( e );
			GetBackgroundImageFromParent();
			SwapBuffers( e.Graphics );
		}

		protected override void OnResize(System.EventArgs e)
		{
			// Keeps the control as tall as the inner combo, so it cannot be stretched vertically.
			Height				= cmbUnit.Height;
			base.OnResize( e );
		}

		protected override void ParentForm_Load( object sender, EventArgs e )
		{
			GetDataProc();
			base.ParentForm_Load (sender, e);
		}

		protected override void GetDataProc()
		{
			// Reads the stored unit number and selects it; the colours are then updated for the
			// current parameter state.
			ItemNo				= GetData(ItemNo);

			str_def_nothing = ControlBase.GetControlText("UCMB_NOTHING");

			RefreshStateBackColor();
			RefreshDefaultBackColor( false );
			base.GetDataProc();
		}
        private void RestoreDataProc()
        {
            // Used after a failed write. It reads with 0 instead of the current ItemNo and skips
            // base.GetDataProc.
            ItemNo = GetData(0);

            str_def_nothing = ControlBase.GetControlText("UCMB_NOTHING");

            RefreshStateBackColor();
            RefreshDefaultBackColor(false);
        }

        private void RefreshStateBackColor()
		{
			if( SharedClass.verifyFusionForm() )
			{
				if( IsEditableParameter() )
				{
					// Gold marks a locked parameter. Leaving that state must re-enable the
					// control, because Gold had disabled it.
					if( defaultColor == Color.Gold )
					{
						defaultColor = Color.Empty;
						Enabled		= true;
					}

					if( IsVariableAssigned() )
					{
						defaultColor = Color.Cyan;
					}
					else
					{
						defaultColor = Color.White;
					}
				}
				else
				{
					defaultColor = Color.Gold;
					Enabled		= false;
				}
			}
			else
			{
				defaultColor = Color.White;
			}
		}

		private void RefreshDefaultBackColor( bool bError )
		{
			if( bError )
			{
				cmbUnit.BackColor			= Color.Red;
			}
			else if( Enabled )
			{
				cmbUnit.BackColor			= defaultColor;
			}
			else if(defaultColor == Color.Gold || 
						 defaultColor == Color.Cyan )
			{
				cmbUnit.BackColor			= defaultColor;
			}
			else
			{
				cmbUnit.BackColor			= System.Drawing.SystemColors.Control;
			}

			Invalidate();
		}

		protected override void OnChangeDataIdent()
		{
			RefreshStateBackColor();
            RefreshDefaultBackColor(false);

            // Keeps the context menu's ident the same as the control's before the base class
            // handles the change.
            menuDataIdent.DataIdent = DataIdent;

            base.OnChangeDataIdent ();
		}

		protected override void OnChangeDataType()
		{
			base.OnChangeDataType();
		}

		protected override void OnEnabledChanged(System.EventArgs e)
		{
			if( SharedClass.verifyFusionForm() )
			{
				// Gold Color persists to disabled!
				if( Enabled && defaultColor == Color.Gold )
				{
					// Re-disabling raises this handler again. The second pass finds Enabled false
					// and just repaints.
					Enabled				= false;
				}

				RefreshDefaultBackColor( false );
			}
			else
			{
				if( Enabled )
				{
					cmbUnit.BackColor			= Color.White;
				}
				else
				{
					cmbUnit.BackColor			= System.Drawing.SystemColors.Control;
				}
			}

			base.OnEnabledChanged (e);
		}

		private void cmbUnit_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			if( StopChangeEvent ) return;
			// Refill-driven changes are not written back as user picks.
			if( refreshing ) return;

			int					res;

			// A nonzero result means the value was rejected. The stored value is restored and the
			// box is shown red until the next successful pick.
			res	= TrySetData( ItemNo );
			if( res != 0 )
			{
				RestoreDataProc();
				RefreshDefaultBackColor( true );
			}
			else
			{
				GetDataProc();
				RefreshDefaultBackColor( false );
			}

			if( be != null ) be( this, e );
		}

		private void timer1_Tick(object sender, System.EventArgs e)
		{
			// One-shot: the timer stops itself and only fills the list if nothing has done so yet.
			timFirst.Enabled	= false;
			if( FirstTime ) RefreshList();

		}

		/// <summary> 使用されているリソースに後処理を実行します。</summary>
		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if(components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		#region コンポーネント デザイナで生成されたコード
		/// <summary>
		/// デザイナ サポートに必要なメソッドです。このメソッドの内容を
		/// コード エディタで変更しないでください。
		/// </summary>
		private void InitializeComponent()
		{
            this.cmbUnit = new System.Windows.Forms.ComboBox();
            this.timFirst = new System.Windows.Forms.Timer();
            this.SuspendLayout();
            // 
            // cmbUnit
            // 
            this.cmbUnit.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.cmbUnit.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F);
            this.cmbUnit.Location = new System.Drawing.Point(0, 0);
            this.cmbUnit.Name = "cmbUnit";
            this.cmbUnit.Size = new System.Drawing.Size(240, 20);
            this.cmbUnit.TabIndex = 0;
            this.cmbUnit.SelectedIndexChanged += new System.EventHandler(this.cmbUnit_SelectedIndexChanged);
            // 
            // timFirst
            // 
            this.timFirst.Interval = 10;
            this.timFirst.Tick += new System.EventHandler(this.timer1_Tick);
            // 
            // UnitComboBox
            // 
            this.Controls.Add(this.cmbUnit);
            this.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F);
            this.Name = "UnitComboBox";
            this.Size = new System.Drawing.Size(240, 20);
            this.ResumeLayout(false);

		}
		#endregion
	}
}
