/*
 * Keeps a list of calculation entries, each holding an expression, a comment, a result value and
 * an upper and lower judge limit, and lets the user edit them one at a time. GetDataProc builds up
 * to calc_max entries by joining each identifier header with the row index and reading values
 * through GetData, and RefreshList then rebuilds the ListView from expdata_array. Selecting a row
 * pushes that entry into the comment box, calculation box and limit box, or binds those editors to
 * per-row identifiers when headers are set. Each editor's change handler writes its value back
 * into the entry at SelectedIndex, redraws that row and raises ValueChanged. Copy, Paste and Clear
 * act on the selected entry, and CopyFromItem holds the copied entry between clicks.
 */
namespace FZ_CustomControl
{
	using System;
	using System.Windows.Forms;
	using System.ComponentModel;
	using System.Drawing;
	using System.Collections;

	/// <summary>
	/// CalculationList の概要の説明
	/// </summary>
	public class CalculationList : ControlBase
	{
		
/////////////////////////////////////////////////////////////////////////////
//メンバ変数定義
/////////////////////////////////////////////////////////////////////////////
		//計算式最大
		private int			 max_length_calc;							//計算式最大文字字数
		//コメント
		private int			 max_length_comment;						//コメント最大文字字数
		/// <summary>
		/// Row whose colours were last set to the highlight; the next selection change puts this
		/// row back to black on white. It starts at 0.
		/// </summary>
		private int			 BeforeSelection;							//選択部分保存
		/// <summary>
		/// Holds boxed ExpData structs, and the array index is the ListView row index. Changing an
		/// entry therefore means unboxing a copy, editing it and assigning it back, as every
		/// handler does.
		/// </summary>
		private ArrayList	expdata_array;								//入力欄保存用

		//コピー内容保管変数
		private struct ExpData
		{
			/// <summary>
			/// ID is read only as a marker: -1 in CopyFromItem means nothing has been copied yet,
			/// and AddCalculateData sets 0 on every entry.
			/// </summary>
			public int			ID;
			public string		Expstr;			//計算式
			public string		Comment;		//コメント欄
			/// <summary>
			/// Result is shown in lblResultValue when its row is selected. No handler here writes
			/// it, and Paste does not copy it.
			/// </summary>
			public double		Result;			//計算結果値
			public double		UpperLimit;		//上限値
			public double		LowerLimit;		//下限値
		}
		/// <summary>
		/// Value copy of the entry taken by Copy. Paste uses it only when its ID is not -1.
		/// </summary>
		private ExpData			CopyFromItem;

		private System.ComponentModel.IContainer components;
		private System.Windows.Forms.ListView listCalcucate;
		private System.Windows.Forms.ColumnHeader Comment;
		private System.Windows.Forms.ColumnHeader ExpStr;
		private System.Windows.Forms.ColumnHeader Number;
		private ImageButton btnCopy;
		private ImageButton btnPaste;
		private ImageButton btnClear;
		private LabelEx lblNumber;
		private CalculationBox	calcboxEdit;
		private LabelEx lblCalcNo;
		private LabelEx lblComment;
		private LabelEx lblCalclate;
		private LimitBox limitJudge;
		private LabelEx lblJudgePara;
		private LabelEx lblResultCaption;
		private LabelEx lblResultValue;
		private SoftKeyboard2 txtCalcComment;
		/// <summary>
		/// Loaded from text resources in ParentForm_Load. It is used as the first part of the
		/// calculation box caption.
		/// </summary>
		private string SetCalcText;										//設定文字列

		//デフォルト上限・下限値
		private double		def_low_limit = -9.999999999999e+08;
		/// <summary>
		/// Clear writes these two limits into limitJudge, and the button-enabling checks compare
		/// against them to decide whether a row counts as empty. SetDefaultLimit replaces them.
		/// </summary>
		private double		def_upp_limit =  9.999999999999e+08;

		//計算数
		private int			calc_max = 8;

		//データ受け取り(イベント)
		////データ識別子格納用
		private string		dataidentheader_calc = "";						//計算式登録用
		/// <summary>
		/// For each of these headers, an empty string means the field is not bound. A non-empty
		/// header plus a row index forms the data identifier for that row. For example, header "X"
		/// and row 3 give "X3".
		/// </summary>
		private string		dataidentheadder_comment = "";					//コメント登録用
		private string		dataidentheader_jdgupp = "";					//判定値 - 上限値 - 最大値登録用
		private string		dataidentheader_jdglow = "";					//判定値 - 下限値 - 最小値登録用
		private string		dataidentheadder_res = "";						//計算後の数値登録用
		//イベント
		public event System.EventHandler ValueChanged;
		//初回実行フラグ
		private int runOnce;

		/////////////////////////////////////////////////////////////////////////////
		//コンストラクタ
		/////////////////////////////////////////////////////////////////////////////
		public CalculationList()
		{
			// Must run first, because the next lines use child controls that it creates.
			InitializeComponent();
			expdata_array = new ArrayList();
			// Marks the copy buffer as empty, so Paste does nothing until Copy succeeds.
			CopyFromItem.ID = -1;
			//プロパティ初期化
			txtCalcComment.ZeroPaddingIgnored = true;
			calcboxEdit.ZeroPaddingIgnored = true;
			limitJudge.ZeroPaddingIgnored = true;
		}

		/////////////////////////////////////////////////////////////////////////////
		/////////////////////////////////////////////////////////////////////////////
		//           プロパティ群
		/////////////////////////////////////////////////////////////////////////////
		/////////////////////////////////////////////////////////////////////////////

//////////////////////////////////
//		計算数の取得/設定
//////////////////////////////////
		public int		CalculateCount
		{
			get{return calc_max;}
			// The setter reloads straight away: GetDataProc clears expdata_array and reads
			// calc_max rows again.
			set{calc_max = value;GetDataProc();}
		}

//////////////////////////////////
//		判定値　小数点桁数取得/設定
//////////////////////////////////
		public int		DecimalDigits
		{
			get{return limitJudge.DecimalDigits;}
			set{limitJudge.DecimalDigits = value;}
		}

//////////////////////////////////
//		選択中のインデックス取得/設定
//////////////////////////////////
		public int		SelectedIndex
		{
			get
			{
				int	SelectedCnt=0;
				try
				{
					// SelectedIndices[0] throws when no row is selected, and the catch returns 0.
					// The getter therefore returns 0 both for row 0 and for no selection. Callers
					// that index expdata_array with it throw on an empty array, and their own
					// catch blocks absorb that.
					SelectedCnt = listCalcucate.SelectedIndices[0];
				}
				catch
				{
					SelectedCnt =0;
				}
				return SelectedCnt;
			}
			set
			{
				try
				{
					// An index outside the item range throws, and the exception is swallowed, so
					// the selection is left unchanged.
					listCalcucate.Items[value].Selected = true;
					listCalcucate.Items[value].Focused = true;
				}
				catch
				{
				}
			}
		}

//////////////////////////////////
//		計算式文字長取得/設定
//////////////////////////////////
		public int		MaxLengthCalculate
		{
			get	{return max_length_calc;}
			// The stored value is also applied to calcboxEdit again on every selection change.
			set {max_length_calc = value;calcboxEdit.MaxLength = value;}
		}

//////////////////////////////////
//		コメント文字長取得/設定
//////////////////////////////////
		public int		MaxLengthComment
		{
			get	{return max_length_comment;}
			set {max_length_comment = value;txtCalcComment.MaxLength = value;}
		}

//////////////////////////////////
//		判定値表示有無　取得/設定
//////////////////////////////////
		public bool	JudgeEnabled
		{
			// Reads the Visible state of limitJudge. In WinForms a child reports false while its
			// parent is hidden, and this value feeds the button-enabling checks.
			get{return limitJudge.Visible;}
			set
			{
				limitJudge.Visible = value;
				lblJudgePara.Visible = value;
			}
		}

//////////////////////////////////
//		コメント表示有無　取得/設定
//////////////////////////////////
		public bool	CommentEnabled
		{
			get
			{
				return this.txtCalcComment.Visible;
			}
			set
			{
				this.txtCalcComment.Visible = value;
				this.lblComment.Visible = value;
				if( false == value )
				{
					// Width 0 hides the comment column while keeping SubItems[1] in place, so the
					// row code needs no change.
					listCalcucate.Columns[ 1 ].Width	= 0;
					listCalcucate.Columns[ 1 ].Text	= "";
				}
				else
				{
					listCalcucate.Columns[ 1 ].Width	= 100;

					try
					{
						// If the text resource fails to open or the key is not found, the error is
						// swallowed and the header keeps its previous text.
						IntPtr textData = FZ_FormBase.FZ_FormBase.OpenTextData( "FZ_CustomControl", 0 );
						listCalcucate.Columns[ 1 ].Text	= FZ_FormBase.FZ_FormBase.GetText( textData, "CALCLIST_COMMENT_COLUMN" );
						FZ_FormBase.FZ_FormBase.CloseTextData( textData );
					}
					catch
					{
					}
				}
				// The expression column takes the remaining width. For example, with list width
				// 260, column widths 35 and 100 give 260 - 135 - 3 = 122. With comments hidden it
				// gives 260 - 35 - 0 - 3 = 222.
				this.listCalcucate.Columns[ 2 ].Width = 
					this.listCalcucate.Width -(	this.listCalcucate.Columns[ 0 ].Width + 
												this.listCalcucate.Columns[ 1 ].Width)-3;
			}
		}

//////////////////////////////////
//		データ総数　取得
//////////////////////////////////
		public int		CalculateDataCount
		{
			get
			{
				// GetDataProc adds either all calc_max rows, when at least one header is set, or
				// none. AddCalculateData can add more rows.
				return expdata_array.Count;
			}
		}
//データ識別ヘッダ

////////////////////////////////////
////		計算式						設定/取得
////////////////////////////////////
		public string		DataIdentHeader_Calc
		{
			get{return dataidentheader_calc;}
			set{dataidentheader_calc = value;}
		}

////////////////////////////////////
////		計算結果					設定/取得
////////////////////////////////////
		public string		DataIdentHeader_Result
		{
			get{return dataidentheadder_res;}
			set{dataidentheadder_res = value;}
		}
////////////////////////////////////
////		コメント					設定/取得
////////////////////////////////////
		public string		DataIdentHeader_Comment
		{
			get{return dataidentheadder_comment;}
			set{dataidentheadder_comment = value;}
		}

////////////////////////////////////
////		判定値 - 上限値				設定/取得
////////////////////////////////////
		public string		DataIdentHeader_JdgUpp
		{
			get{return dataidentheader_jdgupp;}
			set{dataidentheader_jdgupp = value;}
		}

////////////////////////////////////
////		判定値 - 下限値				設定/取得
////////////////////////////////////
		public string		DataIdentHeader_JdgLow
		{
			get{return dataidentheader_jdglow;}
			set{dataidentheader_jdglow = value;}
		}



		/////////////////////////////////////////////////////////////////////////////
		/////////////////////////////////////////////////////////////////////////////
		//           パブリックメソッド
		/////////////////////////////////////////////////////////////////////////////
		/////////////////////////////////////////////////////////////////////////////

		/////////////////////////////////////////////////////////////////////////////
		//データ総数クリア
		/////////////////////////////////////////////////////////////////////////////
		public void			ClearList()
		{
			// The array is emptied first, so RefreshList finds nothing and clears the ListView.
			expdata_array.Clear();
			RefreshList();
		}

		public void SetDefaultLimit(double UppVal, double LowVal)
		{
			def_upp_limit	= UppVal;
			// Only the lower limit is clamped. SetDefaultLimit(10, 20) stores upper 10 and lower
			// min(10, 20) = 10.
			def_low_limit	= Math.Min(UppVal, LowVal);
		}

		/////////////////////////////////////////////////////////////////////////////
		//計算項目追加
		/////////////////////////////////////////////////////////////////////////////
		public void		AddCalculateData(string Comment, string Calculation, double result, double UpperLimit, double LowerLimit)
		{
			// Only appends to expdata_array; the ListView is not rebuilt here. ID 0 separates real
			// entries from the empty copy buffer, whose ID is -1.
			ExpData	item;
			item.ID			= 0;
			item.Comment	= Comment;
			item.Expstr		= Calculation;
			item.Result		= result;
			item.UpperLimit	= UpperLimit;
			item.LowerLimit	= LowerLimit;
			expdata_array.Add( item );
		}

		/////////////////////////////////////////////////////////////////////////////
		//コメント項目取得
		/////////////////////////////////////////////////////////////////////////////
		public String	GetComment(int index)
		{
			// These getters index the ArrayList directly, so an index outside 0..Count-1 throws
			// ArgumentOutOfRangeException to the caller.
			return ((ExpData)expdata_array[ index ]).Comment; 
		}


		/////////////////////////////////////////////////////////////////////////////
		//計算式項目取得
		/////////////////////////////////////////////////////////////////////////////
		public String	GetCalculateStr(int index)
		{
			return ((ExpData)expdata_array[ index ]).Expstr; 
		}

		/////////////////////////////////////////////////////////////////////////////
		//判定値上限項目取得
		/////////////////////////////////////////////////////////////////////////////
		public double	GetUpperLimit(int index)
		{
			return ((ExpData)expdata_array[ index ]).UpperLimit; 
		}
		
		/////////////////////////////////////////////////////////////////////////////
		//判定値下限項目取得
		/////////////////////////////////////////////////////////////////////////////
		public double	GetLowerLimit(int index)
		{
			return ((ExpData)expdata_array[ index ]).LowerLimit; 
		}
		

		/////////////////////////////////////////////////////////////////////////////
		/////////////////////////////////////////////////////////////////////////////
		//           ハンドラメソッド群
		/////////////////////////////////////////////////////////////////////////////
		/////////////////////////////////////////////////////////////////////////////

		/////////////////////////////////////////////////////////////////////////////
		//コピーボタン処理
		/////////////////////////////////////////////////////////////////////////////
		private void btnCopy_Click(object sender, System.EventArgs e)
		{
			// Only a left-button click goes on.
			if( !SharedClass.verifyMouseButtons( e, MouseButtons.Left ) )return;

			try
			{
				// With an empty array this throws, the catch swallows it, and Paste stays
				// disabled.
				CopyFromItem = (ExpData)expdata_array[ SelectedIndex ];
				btnPaste.Enabled = true;
			}
			catch
			{
			}
		}

		/////////////////////////////////////////////////////////////////////////////
		//ペーストボタン処理
		/////////////////////////////////////////////////////////////////////////////
		private void btnPaste_Click(object sender, System.EventArgs e)
		{
			if( !SharedClass.verifyMouseButtons( e, MouseButtons.Left ) )return;

			try
			{
				// Skips when Copy has never succeeded.
				if( CopyFromItem.ID != -1 )
				{
					// The editors are loaded first and then read back, so the entry stores what
					// the editors hold, not the copy buffer directly. Result is not pasted.
					txtCalcComment.TextString	= CopyFromItem.Comment;
					calcboxEdit.CalculateStr	= CopyFromItem.Expstr;
					this.limitJudge.LowValue	= CopyFromItem.LowerLimit;
					this.limitJudge.UppValue	= CopyFromItem.UpperLimit;
					//表示更新
					ExpData item				= (ExpData)expdata_array[ SelectedIndex ];
					item.Comment				= this.txtCalcComment.TextString;
					item.Expstr					= this.calcboxEdit.CalculateStr;
					item.LowerLimit				= this.limitJudge.LowValue;
					item.UpperLimit				= this.limitJudge.UppValue;
					// The modified struct must be assigned back; otherwise the change would stay
					// in the local copy only.
					expdata_array[ SelectedIndex ] = item;
					// Redraws this row and recomputes the Copy and Clear button state.
					RefreshList( SelectedIndex );
				}
			}
			catch
			{
			}

		}

		/////////////////////////////////////////////////////////////////////////////
		//クリアボタン処理
		/////////////////////////////////////////////////////////////////////////////
		private void btnClear_Click(object sender, System.EventArgs e)
		{
			if( !SharedClass.verifyMouseButtons( e, MouseButtons.Left ) )return;

			try
			{
				// The entry is read before the editors are cleared, so an empty array throws here
				// and leaves the editors untouched.
				ExpData	item = (ExpData)expdata_array[ SelectedIndex ];
				txtCalcComment.TextString		= "";
				calcboxEdit.CalculateStr		= "";
				// Restoring the default limits makes RefreshList see the empty state and disable
				// Clear and Copy.
				this.limitJudge.LowValue		= def_low_limit;
				this.limitJudge.UppValue		= def_upp_limit;
				//表示更新
				item.Comment				= this.txtCalcComment.TextString;
				item.Expstr					= this.calcboxEdit.CalculateStr;
				item.LowerLimit				= this.limitJudge.LowValue;
				item.UpperLimit				= this.limitJudge.UppValue;
				expdata_array[ SelectedIndex ] = item;
				RefreshList( SelectedIndex );
			}
			catch
			{
			}
		}

		/////////////////////////////////////////////////////////////////////////////
		//リスト表示更新
		/////////////////////////////////////////////////////////////////////////////
		private void		RefreshList(int index)
		{
			// Rewrites one existing row in place. It throws if the row does not exist, and its
			// callers' catch blocks absorb that.
			listCalcucate.Items[index].Text					= index.ToString();
			//コメント欄　言語変換したデータを表示する
			listCalcucate.Items[index].SubItems[ 1 ].Text	=
				FZ_FormBase.FZ_FormBase.GetLanguageString(( (ExpData)expdata_array[ index ]).Comment);
			listCalcucate.Items[index].SubItems[ 2 ].Text		= ((ExpData)expdata_array[ index ]).Expstr;
			//クリア・コピーボタン表示更新
			if( JudgeEnabled )
			{
				// Button state comes from the editors, not from the array entry, so the editors
				// are assumed to show this row. Doubles are compared exactly. For example, a blank
				// comment and expression with lower limit at the default but upper limit 5 leaves
				// both buttons enabled.
				if( this.txtCalcComment.TextString=="" && this.calcboxEdit.CalculateStr=="" &&
					this.limitJudge.LowValue == def_low_limit && this.limitJudge.UppValue == def_upp_limit )
				{
					btnClear.Enabled		= false;
					btnCopy.Enabled			= false;
				}
				else
				{
					btnClear.Enabled		= true;
					btnCopy.Enabled			= true;
				}
			}
			else
			{
				// With the judge hidden, the limits do not matter: blank comment and blank
				// expression disable both buttons.
				if( this.txtCalcComment.TextString=="" && this.calcboxEdit.CalculateStr=="" )
				{
					btnClear.Enabled		= false;
					btnCopy.Enabled			= false;
				}
				else
				{
					btnClear.Enabled		= true;
					btnCopy.Enabled			= true;
				}
			}
		}

		/////////////////////////////////////////////////////////////////////////////
		//リスト表示更新
		/////////////////////////////////////////////////////////////////////////////
		private void		RefreshList()
		{
			try
			{
				// Rebuilds every row from expdata_array and tries to keep the previous selection
				// index.
				int		index=0;
				int		nListIndex = 0;

				try
				{
					// SelectedIndex already returns 0 on failure, so this catch is a second
					// fallback.
					nListIndex = SelectedIndex;
				}
				catch
				{
					nListIndex = 0;
				}

				// BeginUpdate and EndUpdate bracket the rebuild so the list is not redrawn once
				// per item.
				listCalcucate.BeginUpdate();
				listCalcucate.Items.Clear();
				foreach( ExpData item in expdata_array )
				{
					ListViewItem	listitem = new ListViewItem();
					listitem.Text		 = index.ToString();

					//言語変換したデータを取り込む
					listitem.SubItems.Add( FZ_FormBase.FZ_FormBase.GetLanguageString( item.Comment ) );

					listitem.SubItems.Add( item.Expstr );
					listCalcucate.Items.Add(listitem);
					index++;
				}
				// If the saved index is now past the end, the setter swallows the error and no row
				// is selected.
				this.SelectedIndex	= nListIndex;

				//スクロール位置変更
				if( nListIndex < listCalcucate.Items.Count )
					listCalcucate.EnsureVisible( nListIndex );
				// EnsureVisible, guarded by the count check just above, scrolls the kept row into
				// view before drawing resumes.
				listCalcucate.EndUpdate();

			}
			catch
			{
			}
		}


		/////////////////////////////////////////////////////////////////////////////
		//計算リスト変更時呼び出しメソッド
		/////////////////////////////////////////////////////////////////////////////
		private void listCalculate_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			// StopChangeEvent on this control suppresses the whole sync.
			if(StopChangeEvent) return;
			if( listCalcucate.Items.Count < 1 )return;
			if( listCalcucate.SelectedIndices.Count == 0 )return;	//選択無し

			try
			{
				if( SelectedIndex >= 0 )
				{
					int		index	= SelectedIndex;
					//選択表示を元に戻す
					if( BeforeSelection < listCalcucate.Items.Count )
					{
						// The count check is needed because the list may have shrunk since this
						// row was highlighted.
						listCalcucate.Items[BeforeSelection].ForeColor	= System.Drawing.Color.Black;
						listCalcucate.Items[BeforeSelection].BackColor	= System.Drawing.Color.White;
					}
					//選択状態時の表示を変更
					listCalcucate.Items[index].ForeColor			= System.Drawing.Color.White;
					listCalcucate.Items[index].BackColor			= System.Drawing.Color.DarkBlue;

					//テキストボックス値変更
					if( dataidentheadder_comment != "" )
					{
						// When a header is set, the editor is rebound to the row identifier
						// instead of being given a value. Otherwise the value is assigned with the
						// editor's StopChangeEvent forced to true, and the earlier flag is then
						// put back.
						txtCalcComment.DataIdent	= dataidentheadder_comment + SelectedIndex.ToString();
					}
					else
					{
						bool	stop = txtCalcComment.StopChangeEvent;
						txtCalcComment.StopChangeEvent	= true;
						txtCalcComment.TextString		= ((ExpData)expdata_array[ index ]).Comment;
						txtCalcComment.StopChangeEvent	= stop;
					}
					if( dataidentheader_calc != "" )
					{
						calcboxEdit.DataIdent		= dataidentheader_calc + SelectedIndex.ToString();
					}
					else
					{
						bool	stop = calcboxEdit.StopChangeEvent;
						calcboxEdit.StopChangeEvent	= true;
						calcboxEdit.CalculateStr	= ((ExpData)expdata_array[ index ]).Expstr;
						calcboxEdit.StopChangeEvent	= stop;
					}
					if( dataidentheader_jdglow != "" )
					{
						limitJudge.DataIdentLow		= dataidentheader_jdglow + SelectedIndex.ToString();
					}
					else
					{
						bool	stop = limitJudge.StopChangeEvent;
						limitJudge.StopChangeEvent	= true;
						limitJudge.LowValue			= ((ExpData)expdata_array[ index ]).LowerLimit;
						limitJudge.StopChangeEvent	= stop;
					}
					if( dataidentheader_jdgupp != "" )
					{
						limitJudge.DataIdentUpp		= dataidentheader_jdgupp + SelectedIndex.ToString();
					}
					else
					{
						bool	stop = limitJudge.StopChangeEvent;
						limitJudge.StopChangeEvent	= true;
						limitJudge.UppValue			= ((ExpData)expdata_array[ index ]).UpperLimit;
						limitJudge.StopChangeEvent	= stop;
					}
					// The row number is shown in lblCalcNo and is also used to build the captions
					// below.
					lblCalcNo.Text				= index.ToString();
					// Result is formatted with "f" plus DecimalDigits. For example, 4 digits and
					// 1.5 give "1.5000".
					lblResultValue.Text			= ((ExpData)expdata_array[ index ]).Result.ToString("f" + DecimalDigits.ToString());
					calcboxEdit.MaxLength		= MaxLengthCalculate;
					// The caption uses the translated comment when there is one. Otherwise it uses
					// the label text plus the row number, for example SetCalcText + " - " +
					// "Expression" + "3".
					if( txtCalcComment.TextString.Length > 0 )
					{
						calcboxEdit.Caption			= SetCalcText + " - " +
														FZ_FormBase.FZ_FormBase.GetLanguageString( txtCalcComment.TextString );
					}
					else
					{
						calcboxEdit.Caption			= SetCalcText + " - " +lblCalclate.Text +lblCalcNo.Text;
					}
					txtCalcComment.Caption		= ControlBase.GetControlText("CALCLIST_COMMENT_COLUMN") +  " - " +lblCalclate.Text +lblCalcNo.Text;
					// Saved so the next selection change can restore this row's colours.
					BeforeSelection			= index;
					//クリア・コピーボタン表示更新
					if( JudgeEnabled )
					{
						// This is the same empty-row rule as in RefreshList(int); the two copies
						// must be kept in step.
						if( this.txtCalcComment.TextString=="" && this.calcboxEdit.CalculateStr=="" &&
							this.limitJudge.LowValue == def_low_limit && this.limitJudge.UppValue == def_upp_limit )
						{
							btnClear.Enabled		= false;
							btnCopy.Enabled			= false;
						}
						else
						{
							btnClear.Enabled		= true;
							btnCopy.Enabled			= true;
						}
					}
					else
					{
						if( this.txtCalcComment.TextString=="" && this.calcboxEdit.CalculateStr=="" )
						{
							btnClear.Enabled		= false;
							btnCopy.Enabled			= false;
						}
						else
						{
							btnClear.Enabled		= true;
							btnCopy.Enabled			= true;
						}
					}


				}
				else
				{
					lblCalcNo.Text				= "-";
					txtCalcComment.TextString	= "";
					calcboxEdit.CalculateStr	= "";
					limitJudge.UppValue			= 0;
					limitJudge.LowValue			= 0;
					lblResultValue.Text			= "";
				}
			}
			catch
			{
			}
		}

		/////////////////////////////////////////////////////////////////////////////
		//計算式テキストボックス表示変更時呼び出しメソッド
		/////////////////////////////////////////////////////////////////////////////
		private void calcboxEdit_CalculateChanged(object sender, System.EventArgs e)
		{
			// Each edit handler follows the same path: read the selected entry, replace one field,
			// store it back, redraw the row, then raise ValueChanged. Any exception, such as on an
			// empty array, skips the event.
			try
			{
				if(StopChangeEvent) return;
				//表示反映
				ExpData			item = (ExpData)expdata_array[ SelectedIndex ];
				int index	= SelectedIndex;
				item.Expstr	= calcboxEdit.CalculateStr;
				// Assigning back is required because the unboxed struct is a copy.
				expdata_array[ SelectedIndex ]	= item;
				this.RefreshList( SelectedIndex );
				if( this.ValueChanged != null )
				{
					this.ValueChanged( this , new System.EventArgs() );
				}
			}
			catch
			{
			}

		}

		/////////////////////////////////////////////////////////////////////////////
		//コメントテキストボックス表示変更時呼び出しメソッド
		/////////////////////////////////////////////////////////////////////////////
		private void txtCalcComment_ValueChanged(object sender, System.EventArgs e)
		{
			try
			{
				if(StopChangeEvent) return;
				//表示反映
				ExpData			item		= (ExpData)expdata_array[ SelectedIndex ];
				int				index		= SelectedIndex;
				item.Comment				= txtCalcComment.TextString;
				expdata_array[ SelectedIndex ]	= item;
				RefreshList( SelectedIndex );
				if( this.ValueChanged != null )
				{
					this.ValueChanged( this, new System.EventArgs() );
				}
			}
			catch
			{
			}
		}

		/////////////////////////////////////////////////////////////////////////////
		//判定値テキストボックス表示変更時呼び出しメソッド
		/////////////////////////////////////////////////////////////////////////////
		private void limitBox1_ValueChanged(object sender, System.EventArgs e)
		{
			// This handler has no try/catch, unlike the other edit handlers, so it returns early
			// when the entry list is empty.
			if(StopChangeEvent) return;
			if( expdata_array.Count == 0 ) return;

			//表示反映
			ExpData			item		= (ExpData)expdata_array[ SelectedIndex ];
			int				index		= SelectedIndex;
			// Both limits are written from the box together, even when only one of them changed.
			item.UpperLimit				= limitJudge.UppValue;
			item.LowerLimit				= limitJudge.LowValue;
			expdata_array[ SelectedIndex ]	= item;
			RefreshList( SelectedIndex );
			if( this.ValueChanged != null )
			{
				this.ValueChanged( this, new System.EventArgs() );
			}
		}



		/////////////////////////////////////////////////////////////////////////////
		/////////////////////////////////////////////////////////////////////////////
		//オーバーライド処理
		/////////////////////////////////////////////////////////////////////////////
		/////////////////////////////////////////////////////////////////////////////
		
		/////////////////////////////////////////////////////////////////////////////
		//描画時呼び出しメソッド（FormFusionの仕様にスワップ処理で対応）
		/////////////////////////////////////////////////////////////////////////////
		protected override void OnPaint(PaintEventArgs e)
		{
			try
			{
				// The order matters here: base painting first, then the parent's background, then
				// the buffer swap onto e.Graphics.
				base.OnPaint(e);				//背景画像取得し描画処理
				//FormFuison化では、文字描画後に背景(スワップ処理で対応)
				GetBackgroundImageFromParent();
				SwapBuffers( e.Graphics );
			}
			catch( OutOfMemoryException te )
			{
				// Only OutOfMemoryException is handled; any other exception leaves OnPaint.
				SharedClass.ExceptionOutOfMemory( te );
			}
		}

		/////////////////////////////////////////////////////////////////////////////
		//データタイプ変更時呼び出しメソッド
		/////////////////////////////////////////////////////////////////////////////
		protected override void OnChangeDataType()
		{
			//文字列ボックスはすべて、DataTypeと連動する
			txtCalcComment.DataType	= DataType;
			// The child editors are updated before base.OnChangeDataType runs.
			calcboxEdit.DataType = DataType;
			limitJudge.DataType = DataType;
			//親メソッド
			base.OnChangeDataType ();
		}
		
		/////////////////////////////////////////////////////////////////////////////
		//ユニットNo変更時呼び出しメソッド
		/////////////////////////////////////////////////////////////////////////////
		protected override void OnChangeUnitNo()
		{
			//文字列ボックスはすべて、UnitNoと連動する
			txtCalcComment.UnitNo	= UnitNo;
			// UnitNo is passed on to the same three editors before the base method runs.
			calcboxEdit.UnitNo		= UnitNo;
			limitJudge.UnitNo		= UnitNo;
			//親メソッド
			base.OnChangeUnitNo();
		}

		/////////////////////////////////////////////////////////////////////////////
		//データ識別子変更時呼び出しメソッド
		/////////////////////////////////////////////////////////////////////////////
		protected override void OnChangeDataIdent()
		{
		}

		/////////////////////////////////////////////////////////////////////////////
		//入力欄初期値取得呼び出しメソッド
		/////////////////////////////////////////////////////////////////////////////
		protected override void GetDataProc()
		{
			//データ総数クリア
			expdata_array.Clear();

			//データ識別子計算回数分あるものとして、データ取得
			for( int i=0; i<calc_max; i++ )
			{
				//データ取得があったら登録するためのフラグ(全ての識別子がない場合は登録しない)
				bool		eventgetflg		=	false;			//計算
				// Fields that are not read keep these defaults. A row is added whenever at least
				// one header is non-empty, so with any header set every index from 0 to calc_max-1
				// becomes an entry.
				string		data_calc		=	"";				//計算			-string
				string		data_comment	=	"";				//コメント		-string
				double		data_jdgupp		=	0.0;			//判定値 - 上限	-double
				double		data_jdglow		=	0.0;			//判定値 - 下限	-double
				double		data_res		=	0.0;			//計算結果		-double

				/////////////////////////////////////////////////
				//データ取り込み
				/////////////////////////////////////////////////
				//計算式 取り込み
				if( dataidentheader_calc != "" )
				{
					// this.DataIdent is reassigned before each read. After the loop it holds the
					// last identifier used, not its earlier value.
					this.DataIdent	= dataidentheader_calc + i.ToString();
					data_calc		= GetData( data_calc );
					eventgetflg		= true;
				}
				//コメント 取り込み
				if( dataidentheadder_comment != "" )
				{
					this.DataIdent	= dataidentheadder_comment + i.ToString();
					data_comment	= GetData( data_comment );
					eventgetflg		= true;
				}
				//判定値・上限 取り込み
				if( DataIdentHeader_JdgUpp != "" )
				{
					// The property and the field return the same string, so reading it either way
					// gives the same identifier.
					this.DataIdent	= this.DataIdentHeader_JdgUpp + i.ToString();
					data_jdgupp		= GetData( data_jdgupp );
					eventgetflg		= true;
				}
				//判定値・下限 取り込み
				if( dataidentheader_jdglow != "" )
				{
					this.DataIdent	= this.DataIdentHeader_JdgLow + i.ToString();
					data_jdglow		= GetData( data_jdglow );
					eventgetflg		= true;
				}
				//計算結果値 取り込み
				if( dataidentheadder_res != "" )
				{
					this.DataIdent	= dataidentheadder_res + i.ToString();
					data_res		= GetData( data_res );
					eventgetflg		= true;
				}

				//今回のループでデータ取得があったか
				if(eventgetflg)
				{
					// The argument order matches the parameters: comment, expression, result,
					// upper limit, lower limit.
					AddCalculateData( data_comment, data_calc, data_res, data_jdgupp, data_jdglow );
				}
			}
			// The ListView is rebuilt before base.GetDataProc runs.
			RefreshList();

			//親メソッド呼び出し
			base.GetDataProc ();
		}

		/////////////////////////////////////////////////////////////////////////////
		//フォームロード時呼び出しメソッド
		/////////////////////////////////////////////////////////////////////////////
		protected override void ParentForm_Load(object sender, System.EventArgs e)
		{
			//文字置き換え		表記が変わる可能性のある文字はここ
			IntPtr textData = FZ_FormBase.FZ_FormBase.OpenTextData( "FZ_CustomControl", 0 );
			// One text-data handle serves every lookup and is closed once after the last one.
			lblCalclate.Text		= FZ_FormBase.FZ_FormBase.GetText( textData, "CALCLIST_CALC" );
			lblResultCaption.Text	= FZ_FormBase.FZ_FormBase.GetText( textData, "CALCLIST_RESULTCAPTION" );
			lblJudgePara.Text		= FZ_FormBase.FZ_FormBase.GetText( textData, "CALCLIST_JUDGE" );
			lblComment.Text			= FZ_FormBase.FZ_FormBase.GetText( textData, "CALCLIST_COMMENT" );
			SetCalcText				= FZ_FormBase.FZ_FormBase.GetText( textData, "CALCLIST_SETCALC" );
			Comment.Text			= FZ_FormBase.FZ_FormBase.GetText( textData, "CALCLIST_COMMENT_COLUMN" );
			ExpStr.Text				= FZ_FormBase.FZ_FormBase.GetText( textData, "CALCLIST_CALC_COLUMN" );
			FZ_FormBase.FZ_FormBase.CloseTextData( textData );

			//親メソッド呼び出し
			base.ParentForm_Load(sender, e);
			//リスト取得
			if( SharedClass.verifyFusionForm() )return;
			// When verifyFusionForm returns true, the method returns early and the editors are not
			// filled. Otherwise the selection handler loads the selected row into the editors;
			// with no selection it returns at once.
			listCalculate_SelectedIndexChanged(sender, e);
		}

		/////////////////////////////////////////////////////////////////////////////
		//データ取得
		/////////////////////////////////////////////////////////////////////////////
		public override void UpdateTargetData()
		{
			//親メソッド
			base.UpdateTargetData();
			// runOnce makes the selection sync run only on the first UpdateTargetData call. It
			// passes null sender and args, which the handler does not read.
			if (this.runOnce == 0)
			{
				//初回実行
				this.listCalculate_SelectedIndexChanged(null, null);
				runOnce = 1;
			}
		}

		/////////////////////////////////////////////////////////////////////////////
		/////////////////////////////////////////////////////////////////////////////
		//           インスタンス破棄処理アレコレ
		/////////////////////////////////////////////////////////////////////////////
		/////////////////////////////////////////////////////////////////////////////

		/// <summary> 
		/// 使用されているリソースに後処理を実行します。
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			// components is disposed only for an explicit Dispose, not from a finalizer.
			// base.Dispose runs in both cases.
			if( disposing )
			{
				if(components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		#region Component Designer generated code
		/// <summary> 
		/// デザイナ サポートに必要なメソッドです。このメソッドの内容を 
		/// コード エディタで変更しないでください。
		/// </summary>
		private void InitializeComponent()
		{
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(CalculationList));
			this.listCalcucate = new System.Windows.Forms.ListView();
			this.Number = new System.Windows.Forms.ColumnHeader();
			this.Comment = new System.Windows.Forms.ColumnHeader();
			this.ExpStr = new System.Windows.Forms.ColumnHeader();
			this.lblNumber = new LabelEx();
			this.lblCalcNo = new LabelEx();
			this.lblComment = new LabelEx();
			this.lblCalclate = new LabelEx();
			this.lblJudgePara = new LabelEx();
			this.lblResultCaption = new LabelEx();
			this.lblResultValue = new LabelEx();
			this.txtCalcComment = new SoftKeyboard2();
			this.limitJudge = new LimitBox();
			this.calcboxEdit = new CalculationBox();
			this.btnClear = new ImageButton();
			this.btnPaste = new ImageButton();
			this.btnCopy = new ImageButton();
			this.SuspendLayout();
			// 
			// listCalcucate
			// 
			this.listCalcucate.Anchor = ((System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right));
			this.listCalcucate.Columns.AddRange(new System.Windows.Forms.ColumnHeader[] {
																							 this.Number,
																							 this.Comment,
																							 this.ExpStr});
			this.listCalcucate.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
			this.listCalcucate.FullRowSelect = true;
			this.listCalcucate.Location = new System.Drawing.Point(0, 0);
			this.listCalcucate.Name = "listCalcucate";
			this.listCalcucate.Size = new System.Drawing.Size(260, 92);
			this.listCalcucate.TabIndex = 0;
			this.listCalcucate.View = System.Windows.Forms.View.Details;
			this.listCalcucate.SelectedIndexChanged += new System.EventHandler(this.listCalculate_SelectedIndexChanged);
			// 
			// Number
			// 
			this.Number.Text = "No.";
			this.Number.Width = 35;
			// 
			// Comment
			// 
			this.Comment.Text = "Comment";
			this.Comment.Width = 105;
			// 
			// ExpStr
			// 
			this.ExpStr.Text = "Expression";
			this.ExpStr.Width = 130;
			// 
			// lblNumber
			// 
			this.lblNumber.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
			this.lblNumber.DataIdent = "";
			this.lblNumber.DataType = DATATYPE.None;
			this.lblNumber.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
			this.lblNumber.Location = new System.Drawing.Point(0, 150);
			this.lblNumber.Name = "lblNumber";
			this.lblNumber.PasswordChar = '\0';
			this.lblNumber.RefreshWindow = null;
			this.lblNumber.Size = new System.Drawing.Size(80, 19);
			this.lblNumber.StopChangeEvent = true;
			this.lblNumber.TabIndex = 23;
			this.lblNumber.Text = "No.";
			this.lblNumber.TextAlign = System.Drawing.ContentAlignment.TopLeft;
			this.lblNumber.TextIdent = "";
			this.lblNumber.TransparentBackground = true;
			this.lblNumber.UnitNo = -1;
			// 
			// lblCalcNo
			// 
			this.lblCalcNo.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
			this.lblCalcNo.DataIdent = "";
			this.lblCalcNo.DataType = DATATYPE.None;
			this.lblCalcNo.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
			this.lblCalcNo.Location = new System.Drawing.Point(30, 149);
			this.lblCalcNo.Name = "lblCalcNo";
			this.lblCalcNo.PasswordChar = '\0';
			this.lblCalcNo.RefreshWindow = null;
			this.lblCalcNo.Size = new System.Drawing.Size(50, 20);
			this.lblCalcNo.StopChangeEvent = true;
			this.lblCalcNo.TabIndex = 22;
			this.lblCalcNo.TextAlign = System.Drawing.ContentAlignment.TopLeft;
			this.lblCalcNo.TextIdent = "";
			this.lblCalcNo.TransparentBackground = true;
			this.lblCalcNo.UnitNo = -1;
			// 
			// lblComment
			// 
			this.lblComment.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
			this.lblComment.DataIdent = "";
			this.lblComment.DataType = DATATYPE.None;
			this.lblComment.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
			this.lblComment.Location = new System.Drawing.Point(0, 182);
			this.lblComment.Name = "lblComment";
			this.lblComment.PasswordChar = '\0';
			this.lblComment.RefreshWindow = null;
			this.lblComment.Size = new System.Drawing.Size(89, 17);
			this.lblComment.StopChangeEvent = true;
			this.lblComment.TabIndex = 21;
			this.lblComment.Text = "Comment";
			this.lblComment.TextAlign = System.Drawing.ContentAlignment.TopLeft;
			this.lblComment.TextIdent = "";
			this.lblComment.TransparentBackground = true;
			this.lblComment.UnitNo = -1;
			// 
			// lblCalclate
			// 
			this.lblCalclate.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
			this.lblCalclate.DataIdent = "";
			this.lblCalclate.DataType = DATATYPE.None;
			this.lblCalclate.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
			this.lblCalclate.Location = new System.Drawing.Point(0, 214);
			this.lblCalclate.Name = "lblCalclate";
			this.lblCalclate.PasswordChar = '\0';
			this.lblCalclate.RefreshWindow = null;
			this.lblCalclate.Size = new System.Drawing.Size(89, 17);
			this.lblCalclate.StopChangeEvent = true;
			this.lblCalclate.TabIndex = 20;
			this.lblCalclate.Text = "Expression";
			this.lblCalclate.TextAlign = System.Drawing.ContentAlignment.TopLeft;
			this.lblCalclate.TextIdent = "";
			this.lblCalclate.TransparentBackground = true;
			this.lblCalclate.UnitNo = -1;
			// 
			// lblJudgePara
			// 
			this.lblJudgePara.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
			this.lblJudgePara.DataIdent = "";
			this.lblJudgePara.DataType = DATATYPE.None;
			this.lblJudgePara.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
			this.lblJudgePara.Location = new System.Drawing.Point(0, 301);
			this.lblJudgePara.Name = "lblJudgePara";
			this.lblJudgePara.PasswordChar = '\0';
			this.lblJudgePara.RefreshWindow = null;
			this.lblJudgePara.Size = new System.Drawing.Size(150, 17);
			this.lblJudgePara.StopChangeEvent = true;
			this.lblJudgePara.TabIndex = 19;
			this.lblJudgePara.Text = "Judgement condition";
			this.lblJudgePara.TextAlign = System.Drawing.ContentAlignment.TopLeft;
			this.lblJudgePara.TextIdent = "";
			this.lblJudgePara.TransparentBackground = true;
			this.lblJudgePara.UnitNo = -1;
			// 
			// lblResultCaption
			// 
			this.lblResultCaption.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
			this.lblResultCaption.DataIdent = "";
			this.lblResultCaption.DataType = DATATYPE.None;
			this.lblResultCaption.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
			this.lblResultCaption.Location = new System.Drawing.Point(0, 267);
			this.lblResultCaption.Name = "lblResultCaption";
			this.lblResultCaption.PasswordChar = '\0';
			this.lblResultCaption.RefreshWindow = null;
			this.lblResultCaption.Size = new System.Drawing.Size(89, 20);
			this.lblResultCaption.StopChangeEvent = true;
			this.lblResultCaption.TabIndex = 18;
			this.lblResultCaption.Text = "Result";
			this.lblResultCaption.TextAlign = System.Drawing.ContentAlignment.TopLeft;
			this.lblResultCaption.TextIdent = "";
			this.lblResultCaption.TransparentBackground = true;
			this.lblResultCaption.UnitNo = -1;
			// 
			// lblResultValue
			// 
			this.lblResultValue.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
			this.lblResultValue.DataIdent = "";
			this.lblResultValue.DataType = DATATYPE.None;
			this.lblResultValue.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
			this.lblResultValue.Location = new System.Drawing.Point(71, 267);
			this.lblResultValue.Name = "lblResultValue";
			this.lblResultValue.PasswordChar = '\0';
			this.lblResultValue.RefreshWindow = null;
			this.lblResultValue.Size = new System.Drawing.Size(120, 20);
			this.lblResultValue.StopChangeEvent = true;
			this.lblResultValue.TabIndex = 17;
			this.lblResultValue.TextAlign = System.Drawing.ContentAlignment.TopLeft;
			this.lblResultValue.TextIdent = "";
			this.lblResultValue.TransparentBackground = true;
			this.lblResultValue.UnitNo = -1;
			// 
			// txtCalcComment
			// 
			this.txtCalcComment.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left) 
				| System.Windows.Forms.AnchorStyles.Right)));
			this.txtCalcComment.Caption = "";
			this.txtCalcComment.DataIdent = "";
			this.txtCalcComment.DataType = DATATYPE.None;
			this.txtCalcComment.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
			this.txtCalcComment.ForFileName = false;
			this.txtCalcComment.JapaneseEnabled = true;
			this.txtCalcComment.Location = new System.Drawing.Point(75, 179);
			this.txtCalcComment.MaxLength = 256;
			this.txtCalcComment.MinLength = 0;
			this.txtCalcComment.MultiLine = false;
			this.txtCalcComment.Name = "txtCalcComment";
			this.txtCalcComment.PasswordChar = '\0';
			this.txtCalcComment.ReadOnly = false;
			this.txtCalcComment.RefreshWindow = null;
			this.txtCalcComment.Size = new System.Drawing.Size(185, 20);
			this.txtCalcComment.StopChangeEvent = true;
			this.txtCalcComment.TabIndex = 16;
			this.txtCalcComment.TextIdent = "";
			this.txtCalcComment.TextIdentCaption = "";
			this.txtCalcComment.TextString = "";
			this.txtCalcComment.TransparentBackground = false;
			this.txtCalcComment.UnitNo = -1;
			this.txtCalcComment.ValueChanged += new System.EventHandler(this.txtCalcComment_ValueChanged);
			// 
			// limitJudge
			// 
			this.limitJudge.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
			this.limitJudge.ArrayMode = ARRAYSTYLE.Horizontal;
			this.limitJudge.DataIdent = "";
			this.limitJudge.DataIdentLow = "";
			this.limitJudge.DataIdentUpp = "";
			this.limitJudge.DataType = DATATYPE.None;
			this.limitJudge.DecimalDigits = 4;
			this.limitJudge.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
			this.limitJudge.Location = new System.Drawing.Point(0, 320);
			this.limitJudge.LowValue = -9.999999999E+06;
			this.limitJudge.MaxValue = 9.999999999999E+08;
			this.limitJudge.MinValue = -9.999999999999E+08;
			this.limitJudge.Name = "limitJudge";
			this.limitJudge.RefreshWindow = null;
			this.limitJudge.Size = new System.Drawing.Size(280, 20);
			this.limitJudge.StopChangeEvent = true;
			this.limitJudge.TabIndex = 11;
			this.limitJudge.TextIdent = "";
			this.limitJudge.TransparentBackground = true;
			this.limitJudge.UnitNo = -1;
			this.limitJudge.UppValue = 9.999999999999E+08;
			this.limitJudge.ValueChanged += new System.EventHandler(this.limitBox1_ValueChanged);
			// 
			// calcboxEdit
			// 
			this.calcboxEdit.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right)));
			this.calcboxEdit.CalculateStr = "";
			this.calcboxEdit.DataIdent = "";
			this.calcboxEdit.DataType = DATATYPE.None;
			this.calcboxEdit.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
			this.calcboxEdit.Location = new System.Drawing.Point(0, 234);
			this.calcboxEdit.MaxLength = 256;
			this.calcboxEdit.Name = "calcboxEdit";
			this.calcboxEdit.RefreshWindow = null;
			this.calcboxEdit.Size = new System.Drawing.Size(260, 20);
			this.calcboxEdit.StopChangeEvent = true;
			this.calcboxEdit.TabIndex = 4;
			this.calcboxEdit.TextIdent = "";
			this.calcboxEdit.TransparentBackground = false;
			this.calcboxEdit.UnitNo = -1;
			this.calcboxEdit.CalculateChanged += new System.EventHandler(this.calcboxEdit_CalculateChanged);
			// 
			// btnClear
			// 
			this.btnClear.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
			this.btnClear.BorderColor = System.Drawing.Color.Black;
			this.btnClear.ButtonStyle = ButtonStyle.Push;
			this.btnClear.DataIdent = "";
			this.btnClear.DataType = DATATYPE.None;
			this.btnClear.DropDownMenu = null;
			this.btnClear.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
			this.btnClear.Icon = ((System.Drawing.Image)(resources.GetObject("btnClear.Icon")));
			this.btnClear.IconDisabled = ((System.Drawing.Image)(resources.GetObject("btnClear.IconDisabled")));
			this.btnClear.ImageDisabled = null;
			this.btnClear.ImageEnabledOFF = null;
			this.btnClear.ImageEnabledON = null;
			this.btnClear.Location = new System.Drawing.Point(80, 98);
			this.btnClear.Name = "btnClear";
			this.btnClear.RefreshWindow = null;
			this.btnClear.Size = new System.Drawing.Size(40, 40);
			this.btnClear.StopChangeEvent = true;
			this.btnClear.TabIndex = 3;
			this.btnClear.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnClear.TextIdent = "";
			this.btnClear.TransparentBackground = false;
			this.btnClear.UnitNo = -1;
			this.btnClear.Click += new System.EventHandler(this.btnClear_Click);
			// 
			// btnPaste
			// 
			this.btnPaste.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
			this.btnPaste.BorderColor = System.Drawing.Color.Black;
			this.btnPaste.ButtonStyle = ButtonStyle.Push;
			this.btnPaste.DataIdent = "";
			this.btnPaste.DataType = DATATYPE.None;
			this.btnPaste.DropDownMenu = null;
			this.btnPaste.Enabled = false;
			this.btnPaste.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
			this.btnPaste.Icon = ((System.Drawing.Image)(resources.GetObject("btnPaste.Icon")));
			this.btnPaste.IconDisabled = ((System.Drawing.Image)(resources.GetObject("btnPaste.IconDisabled")));
			this.btnPaste.ImageDisabled = null;
			this.btnPaste.ImageEnabledOFF = null;
			this.btnPaste.ImageEnabledON = null;
			this.btnPaste.Location = new System.Drawing.Point(40, 98);
			this.btnPaste.Name = "btnPaste";
			this.btnPaste.RefreshWindow = null;
			this.btnPaste.Size = new System.Drawing.Size(40, 40);
			this.btnPaste.StopChangeEvent = true;
			this.btnPaste.TabIndex = 2;
			this.btnPaste.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnPaste.TextIdent = "";
			this.btnPaste.TransparentBackground = false;
			this.btnPaste.UnitNo = -1;
			this.btnPaste.Click += new System.EventHandler(this.btnPaste_Click);
			// 
			// btnCopy
			// 
			this.btnCopy.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
			this.btnCopy.BorderColor = System.Drawing.Color.Black;
			this.btnCopy.ButtonStyle = ButtonStyle.Push;
			this.btnCopy.DataIdent = "";
			this.btnCopy.DataType = DATATYPE.None;
			this.btnCopy.DropDownMenu = null;
			this.btnCopy.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
			this.btnCopy.Icon = ((System.Drawing.Image)(resources.GetObject("btnCopy.Icon")));
			this.btnCopy.IconDisabled = ((System.Drawing.Image)(resources.GetObject("btnCopy.IconDisabled")));
			this.btnCopy.ImageDisabled = null;
			this.btnCopy.ImageEnabledOFF = null;
			this.btnCopy.ImageEnabledON = null;
			this.btnCopy.Location = new System.Drawing.Point(0, 98);
			this.btnCopy.Name = "btnCopy";
			this.btnCopy.RefreshWindow = null;
			this.btnCopy.Size = new System.Drawing.Size(40, 40);
			this.btnCopy.StopChangeEvent = true;
			this.btnCopy.TabIndex = 1;
			this.btnCopy.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnCopy.TextIdent = "";
			this.btnCopy.TransparentBackground = false;
			this.btnCopy.UnitNo = -1;
			this.btnCopy.Click += new System.EventHandler(this.btnCopy_Click);
			// 
			// CalculationList
			// 
			this.Controls.Add(this.listCalcucate);
			this.Controls.Add(this.txtCalcComment);
			this.Controls.Add(this.lblResultValue);
			this.Controls.Add(this.lblResultCaption);
			this.Controls.Add(this.lblJudgePara);
			this.Controls.Add(this.limitJudge);
			this.Controls.Add(this.lblCalclate);
			this.Controls.Add(this.lblComment);
			this.Controls.Add(this.lblCalcNo);
			this.Controls.Add(this.calcboxEdit);
			this.Controls.Add(this.lblNumber);
			this.Controls.Add(this.btnClear);
			this.Controls.Add(this.btnPaste);
			this.Controls.Add(this.btnCopy);
			this.Size = new System.Drawing.Size(260, 340);
			this.TransparentBackground = true;
			this.ResumeLayout(false);

		}
		#endregion
	}
}
