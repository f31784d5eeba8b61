/*
 * A WinForms check box that ties its checked state to one stored parameter, read and written
 * through FZInterface against the nearest FZ_FormBase ancestor. When the control gets a parent,
 * GetParentForm walks up the parent chain, caches that form and hooks its Load event.
 * ParentForm_Load fills in the caption and may read the value, and later check changes write
 * ValueOn or ValueOff through TrySetData. StopValueChangeEvent is the shared switch that stops
 * those writes while the control is updating itself from a read. The background colour marks
 * whether the parameter is editable or has a variable assigned, and a rebuilt context menu links
 * to the parameter list.
 */
using System;
using System.ComponentModel;
using System.Collections;
using System.Drawing;
using System.Windows.Forms;
using System.ComponentModel.Design;
using FZ_FormBase;
using ProcItemForm;

namespace FZ_CustomControl
{
    // コンテキストメニュー
    public class CheckBoxEx : CheckBox
    {
        /// <summary>
        /// Message number checked in WndProc so that context-menu requests are dropped while the
        /// control has no handle or is hidden.
        /// </summary>
        private const int WM_CONTEXTMENU = 0x7B;
        private IContainer components = null;
        private ContextMenu menu;
        /// <summary>
        /// One menu item kept for the control's life and re-added on each popup; its DataIdent is
        /// kept equal to dataIdent by the DataIdent setter.
        /// </summary>
        private UnitDataMenuItem menuDataIdent;

        private int unitNo = -1;                                       // ユニット番号 ( -1:初期値,0～:ユニット番号 )
        private DATATYPE dataType;                                     // データの分類 ( 装置データ or ユニットデータ ) 
        private string dataIdent = "";                                 // データ識別子
        /// <summary>
        /// Used both when writing on a check change and when mapping a read value back to Checked;
        /// a read value equal to neither leaves Checked as it was.
        /// </summary>
        private int ON_VAL = 1;                                       // ＯＮの時の値
        private int OFF_VAL = 0;                                      // ＯＦＦの時の値
        private FZ_FormBase.FZ_FormBase parentForm;             // 親フォーム
        private SetupImageWindow refreshwindow;
        /// <summary>
        /// Starts true, so nothing is written until ParentForm_Load or the first UpdateTargetData
        /// clears it; internal reads save it, raise it and put the saved value back.
        /// </summary>
        private bool StopValueChangeEvent = true;                      // 値連動イベントを止めるフラグ
        private string textIdent = "";
        /// <summary>
        /// Color.Gold also acts as the "not editable" marker tested by RefreshStateBackColor and
        /// OnEnabledChanged.
        /// </summary>
        private Color defaultColor;                                    // 編集可否に依存するエディットボックスの背景色
        public bool ZeroPaddingIgnored=false;
        /// <summary>
        /// Stays 0 until the first UpdateTargetData call succeeds, and that call then clears
        /// StopValueChangeEvent.
        /// </summary>
        private int runOnce=0;

        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.Font = new Font("ＭＳ ゴシック", 10F, FontStyle.Regular);
        }

        #region CheckBox 派生クラスメニュー処理
        /// <summary>
        /// The menu is emptied and rebuilt each time it opens, so the item list depends on the
        /// current list name and modifier keys, not on what the constructor added.
        /// </summary>
        private void menu_Popup(Object sender, EventArgs e)
        {
            menu.MenuItems.Clear();

            //ctrlマニュー名称
            string strDataIdent = FZInterface.GetListedParameterName(parentForm, menuDataIdent.DataIdent);
            if (!string.IsNullOrEmpty(strDataIdent))
            {
                int nOperationDisabled = FZInterface.GetOperationDisabled(parentForm);
                //リストから作成したCtrlの場合、無効にする。
                if ((nOperationDisabled & 0x04) == 0x04)
                {
                    menuDataIdent.Enabled = false;
                }
                else
                {
                    menuDataIdent.Enabled = true;
                }
            }


            //shiftキーが押している場合、開発用にデータ種別と識別子を表示する。
            if (SharedClass.verifyFusionForm() && (ModifierKeys & Keys.Shift) == Keys.Shift)
            {
                if (string.IsNullOrEmpty(strDataIdent))
                {
                    menu.MenuItems.Add(string.Format("DataType : {0}", DataType.ToString()));
                    menu.MenuItems.Add(string.Format("DataIdent : {0}", menuDataIdent.DataIdent));
                }
                else
                {
                    menuDataIdent.Text = strDataIdent;

                    menu.MenuItems.Add(menuDataIdent);
                    menu.MenuItems.Add(string.Format("DataType : {0}", DataType.ToString()));
                    menu.MenuItems.Add(string.Format("DataIdent : {0}", menuDataIdent.DataIdent));
                }
            }
            else
            {
                //それ以外の場合、リスト名称のみ表示する。
                if (!string.IsNullOrEmpty(strDataIdent))
                {
                    menuDataIdent.Text = strDataIdent;
                    menu.MenuItems.Add(menuDataIdent);
                }
            }
        }
        /// <summary>
        /// Opens the parameter list at this control's data type and identifier on the cached parent
        /// form.
        /// </summary>
        void menuDataIdent_Click(object sender, EventArgs e)
        {
            FZInterface.JumpToParameterList(parentForm, dataType, dataIdent);
        }
        #endregion

        /// <summary>
        /// Builds the context menu once; the text of its item is set later in menu_Popup.
        /// </summary>
        public CheckBoxEx()
        {
            StopValueChangeEvent = true;                // 起きていることはよくわからないが、プロパティセット時にイベントがあがらないように。
            InitializeComponent();

            menu = new ContextMenu();
            menu.Popup += new EventHandler(menu_Popup);

            menuDataIdent = new UnitDataMenuItem();
            menuDataIdent.Enabled = true;
            menuDataIdent.Click += new EventHandler(menuDataIdent_Click);

            menu.MenuItems.Add(menuDataIdent);
            this.ContextMenu = menu;
        }

        /// <summary>
        /// リフレッシュ時にこのコントロールが設置スれているウィンドウを
        /// 指定します
        ///  画面上にイメージ、パターンをもつ対象のサブフォーム
        /// </summary>
        public SetupImageWindow RefreshWindow
        {
            get { return refreshwindow; }
            set { refreshwindow = value; }
        }

        /// <summary>
        /// データの種別を扱います
        /// </summary>
        public virtual DATATYPE DataType
        {
            get { return dataType; }
            set { dataType = value; }
        }

        /// <summary>
        /// ON状態のときの値
        /// </summary>
        public int ValueOn
        {
            get { return ON_VAL; }
            set { ON_VAL = value; }
        }

        /// <summary>
        /// OFF状態のときの値
        /// </summary>
        public int ValueOff
        {
            get { return OFF_VAL; }
            set { OFF_VAL = value; }
        }

        /// <summary>
        /// チェック状態を扱います
        /// CheckedがTrueのときはON,FalseのときはOFF
        /// </summary>
        public int Value
        {
            // Checked is also true for CheckState.Indeterminate, so that state reports ON_VAL;
            // with ValueOn 5 and ValueOff 2, a checked box gives 5.
            get { return Checked ? ON_VAL : OFF_VAL; }
        }

        /// <summary>
        /// ユニット番号
        /// </summary>
        public virtual int UnitNo
        {
            get { return unitNo; }
            set { unitNo = value; }
        }

        /// <summary>
        /// データ識別子
        /// </summary>
        public virtual string DataIdent
        {
            get { return dataIdent; }
            // The stored value is read only at run time. The flag is raised during the read so
            // that setting Checked from the read does not write the value back. Read errors are
            // swallowed; the menu item has the new DataIdent before the read.
            set
            {
                dataIdent = value;

                // In the designer only the field is stored; the menu item and the read are
                // skipped.
                if (SharedClass.DesignMode()) return;

                bool bPreValue = StopValueChangeEvent;
                StopValueChangeEvent = true;
                menuDataIdent.DataIdent = dataIdent;
                try
                {
                    GetDataProc();
                }
                catch
                {
                    ;
                }
                StopValueChangeEvent = bPreValue;
            }
        }

        /// <summary>
        /// 文字列ポイントデータ識別子
        /// </summary>
        public virtual string TextIdent
        {
            get { return textIdent; }
            set { textIdent = value; }
        }

        /// <summary>
        ///  データを読み込み、チェック状態と背景色を更新します。
        /// </summary>
        protected void GetDataProc()
        {
            // Only UnitData is read here; other data types only get their colours refreshed.
            // Setting Checked raises OnCheckStateChanged, so callers raise StopValueChangeEvent
            // first. With ValueOn 1 and ValueOff 0, a read of 2 leaves Checked unchanged; if both
            // values are equal, the OFF branch wins.
            if (dataType == DATATYPE.UnitData)
            {
                // ユニットデータのみここで読む
                int readValue = -1;
                readValue = GetData(readValue);
                if (readValue == ValueOff)
                {
                    // 消灯
                    Checked = false;
                }
                else if (readValue == ValueOn)
                {
                    // 点灯
                    Checked = true;
                }
            }
            RefreshStateBackColor();
            RefreshDefaultBackColor(false);
        }

        /// <summary>
        /// Same steps as GetDataProc except that 0 rather than -1 is passed to GetData; it is used
        /// after a rejected write.
        /// </summary>
        private void RestoreDataProc()
        {
            if (dataType == DATATYPE.UnitData)
            {
                // ユニットデータのみここで読む
                int readValue = -1;
                readValue = GetData(0);
                if (readValue == ValueOff)
                {
                    // 消灯
                    Checked = false;
                }
                else if (readValue == ValueOn)
                {
                    // 点灯
                    Checked = true;
                }
            }
            RefreshStateBackColor();
            RefreshDefaultBackColor(false);
        }

        /// <summary>
        /// The first call reads under suppression and then turns write-back on. Later calls read
        /// without touching the flag. If the first read throws, runOnce stays 0 and the flag stays
        /// true, so the next call goes through the first-call path again.
        /// </summary>
        public void UpdateTargetData()
        {
            try
            {
                if (runOnce == 0)
                {
                    StopValueChangeEvent = true;
                    GetDataProc();
                    StopValueChangeEvent = false;
                    runOnce = 1;
                }
                else GetDataProc();
            }
            catch
            {
                ;
            }
        }
        #region デフォルト背景色処理
        // 編集可否に合わせ背景色変更
        private void RefreshStateBackColor()
        {
            // Only decides defaultColor and Enabled; RefreshDefaultBackColor applies the colour.
            // When verifyFusionForm() is false, the colour is Empty and Enabled is left alone.
            if (SharedClass.verifyFusionForm())
            {
                if (IsEditableParameter())
                {
                    // defaultColor must leave Gold before Enabled is set to true, because
                    // OnEnabledChanged forces Enabled back to false while the colour is still
                    // Gold.
                    if (defaultColor == Color.Gold)
                    {
                        defaultColor = Color.Empty;
                        this.Enabled = true;
                    }
                    if (IsVariableAssigned())
                    {
                        // 変数アサインされていれば
                        defaultColor = Color.Cyan;
                    }
                    else
                    {
                        // 変数アサインされていなければ
                        defaultColor = Color.Empty;
                    }
                }
                else
                {
                    // Gold is stored before disabling, so the OnEnabledChanged raised by the next
                    // line paints gold.
                    defaultColor = Color.Gold;
                    this.Enabled = false;
                }
            }
            else
            {
                defaultColor = Color.Empty;
            }
        }

        //  標準背景色の設定
        private void RefreshDefaultBackColor(bool bError)
        {
            // Red marks a rejected write; every other call shows defaultColor.
            if (bError)
            {
                this.BackColor = Color.Red;
            }
            else
            {
                this.BackColor = defaultColor;
            }
            this.Invalidate();
        }

        /// <summary>
        /// The ZeroPaddingIgnored overload takes dataIdent by ref, so that call can replace the
        /// stored identifier without updating menuDataIdent.
        /// </summary>
        protected bool IsEditableParameter()
        {
            bool bFlag;
            if (ZeroPaddingIgnored)
            {
                bFlag = FZInterface.IsEditableParameter(parentForm, dataType, ref dataIdent, ZeroPaddingIgnored);
            }
            else
            {
                bFlag = FZInterface.IsEditableParameter(parentForm, dataType, dataIdent);
            }
            return bFlag;
        }

        protected bool IsVariableAssigned()
        {
            bool bFlag;
            if (ZeroPaddingIgnored)
            {
                bFlag = FZInterface.IsVariableAssigned(parentForm, dataType, dataIdent, ZeroPaddingIgnored);
            }
            else
            {
                bFlag = FZInterface.IsVariableAssigned(parentForm, dataType, dataIdent);
            }
            return bFlag;
        }

        /// <summary>
        /// While the colour is Gold, any attempt to enable is turned back to disabled. That nested
        /// assignment raises this handler again, which then only repaints.
        /// </summary>
        protected override void OnEnabledChanged(EventArgs e)
        {
            if (this.Enabled)
            {
                if (defaultColor == Color.Gold)
                {
                    this.Enabled = false;
                }
            }
            RefreshDefaultBackColor(false);
            base.OnEnabledChanged(e);
        }
        #endregion

        protected override void OnCheckedChanged(EventArgs e)
        {
            base.OnCheckedChanged(e);
        }

        /// <summary>
        /// When suppressed, base is not called either, so CheckStateChanged subscribers do not see
        /// changes made by reads. An Indeterminate state writes nothing, leaves iSetRes at 0 and
        /// still re-reads.
        /// </summary>
        protected override void OnCheckStateChanged(EventArgs e)
        {
            if (!StopValueChangeEvent)
            {
                int iSetRes = 0;            // 書込み復帰値
                if (CheckState == CheckState.Checked)
                {
                    iSetRes = TrySetData(ON_VAL);// 注：復帰値はエラーIDが返る
                }
                else if (CheckState == CheckState.Unchecked)
                {
                    iSetRes = TrySetData(OFF_VAL);// 注：復帰値はエラーIDが返る
                }
                // A non-zero result is an error ID. RestoreDataProc ends by painting defaultColor,
                // so the red paint has to come after it to stay visible.
                if (iSetRes != 0)
                {
                    // 書込みリジェクトからの表示データ再更新
                    bool bPreValue = StopValueChangeEvent;
                    StopValueChangeEvent = true;
                    try
                    {
                        this.RestoreDataProc();
                        RefreshDefaultBackColor(true);
                    }
                    catch
                    {
                        ;
                    }
                    StopValueChangeEvent = bPreValue;
                }
                else
                {
                    bool bPreValue = StopValueChangeEvent;
                    StopValueChangeEvent = true;
                    try
                    {
                        // After a successful write the value is read back, so the check state and
                        // colours show what is now stored.
                        this.GetDataProc();
                        RefreshDefaultBackColor(false);
                    }
                    catch
                    {
                        ;
                    }
                    StopValueChangeEvent = bPreValue;
                }
                base.OnCheckStateChanged(e);
            }
        }

        /// <summary>
        /// Each parent change retries the form search, and the search does nothing more once a form
        /// is cached.
        /// </summary>
        protected override void OnParentChanged(EventArgs e)
        {
            base.OnParentChanged(e);

            GetParentForm();
        }

        protected override void WndProc(ref System.Windows.Forms.Message m)
        {
            if (m.Msg == CheckBoxEx.WM_CONTEXTMENU)
            {
                // Returning without calling base drops the message, so no menu appears for a
                // control that has no handle or is not visible.
                if (!this.IsHandleCreated || !this.Visible)
                {
                    m.Result = IntPtr.Zero;
                    return;
                }
            }
            base.WndProc(ref m);
        }

        /// <summary>
        /// Only OutOfMemoryException is handled here; any other exception goes out of the form's
        /// Load event.
        /// </summary>
        protected virtual void ParentForm_Load(object sender, System.EventArgs e)
        {
            try
            {
                //初期文字列設定
                this.Text = GetText(this.Text);

                // When verifyFusionForm() is true, a ProcItemForm parent leaves the flag as it
                // stands, and any other parent gets write-back turned on without a read. Otherwise
                // the value is read first, with the flag as it stands (true for a non-ProcItemForm
                // parent), and write-back is turned on afterwards.
                ProcItemForm.ProcItemForm procItemForm = parentForm as ProcItemForm.ProcItemForm;
                if (procItemForm == null)
                {
                    StopValueChangeEvent = true;
                }

                if (SharedClass.verifyFusionForm())
                {
                    if (procItemForm == null)
                    {
                        StopValueChangeEvent = false;
                    }
                }
                else
                {
                    GetDataProc();
                    StopValueChangeEvent = false;
                }

                this.RefreshStateBackColor();	// 入力可否で背景色設定
                this.RefreshDefaultBackColor(false);
                this.BackColor = defaultColor;		// 背景色設定

                this.Update();
            }
            catch (OutOfMemoryException ex)
            {
                SharedClass.ExceptionOutOfMemory(ex);
            }
        }

        /// <summary>
        /// 親画面のリフレッシュ
        /// </summary>
        private void RefreshImageWindow()
        {
            // Called after every write so that an image window showing this parameter redraws.
            if (refreshwindow != null)
            {
                refreshwindow.Refresh();
            }
        }

        protected void SetData(int data)
        {
            FZInterface.SetData(parentForm, dataType, unitNo, dataIdent, data);
            RefreshImageWindow();
        }

        /// <summary>
        /// Returns FZInterface's result: 0 on success, otherwise an error ID, which
        /// OnCheckStateChanged uses to choose between RestoreDataProc and a plain re-read.
        /// </summary>
        protected int TrySetData(int data)
        {
            int ret= FZInterface.TrySetData(parentForm, dataType, unitNo, dataIdent, data);
            RefreshImageWindow();
            return ret;
        }

        protected void SetData(double data)
        {
            FZInterface.SetData(parentForm, dataType, unitNo, dataIdent, data);
            RefreshImageWindow();
        }

        protected void SetData(string data)
        {
            FZInterface.SetData(parentForm, dataType, unitNo, dataIdent, data);
            RefreshImageWindow();
        }

        /// <summary>
        /// The argument is passed straight through; GetDataProc passes -1 and RestoreDataProc
        /// passes 0.
        /// </summary>
        protected int GetData(int data)
        {
            return FZInterface.GetData(parentForm, dataType, unitNo, dataIdent, data);
        }
        protected double GetData(double data)
        {
            return FZInterface.GetData(parentForm, dataType, unitNo, dataIdent, data);
        }
        protected string GetData(string data)
        {
            return FZInterface.GetData(parentForm, dataType, unitNo, dataIdent, data);
        }

        /// <summary>
        /// 線表示図形の場所を設定
        /// </summary>
        protected void SetFigure(int figureNo, ref int[] figure)
        {
            FZInterface.SetFigure(parentForm, dataType, unitNo, figureNo, ref figure);
            RefreshImageWindow();
        }

        /// <summary>
        /// 線表示図形の場所を取得
        /// </summary>
        protected void GetFigure(int figureNo, int type, ref int[] figure)
        {
            FZInterface.GetFigure(parentForm, dataType, unitNo, figureNo, ref type, ref figure);
        }

        /// <summary>
        /// ユニットIDを取得
        /// </summary>
        protected string GetUnitIdent(int unitno)
        {
            return FZInterface.GetUnitIdent(parentForm, unitno);
        }

        /// <summary>
        /// ユニットタイトルを取得
        /// </summary>
        protected string GetUnitTitle(int unitno)
        {
            return FZInterface.GetUnitTitle(parentForm, unitno);
        }

        protected int GetUnitList(int itemKind, ref ArrayList itemTitle, ref ArrayList itemIdent)
        {
            return FZInterface.GetUnitList(parentForm, itemKind, ref itemTitle, ref itemIdent);
        }

        /// <summary>
        /// Looks up the caption by the textIdent field, passing the current text; ParentForm_Load
        /// uses it for the initial Text.
        /// </summary>
        protected string GetText(string text)
        {
            return FZInterface.GetText(parentForm, textIdent, text);
        }

        protected string GetText(string textident, string text)
        {
            return FZInterface.GetText(parentForm, textident, text);
        }

        #region イベントハンドラ

        private void GetParentForm(object sender, EventArgs e)
        {
            GetParentForm();
        }

        /// <summary>
        /// Stops at the first FZ_FormBase up the chain, caches it and hooks its Load event once,
        /// since the search runs only while nothing is cached. If no form is found, every current
        /// ancestor gets a ParentChanged handler. For example, with a check box in a Panel inside a
        /// GroupBox not yet on a form, attaching the GroupBox to a form later reruns this search.
        /// </summary>
        private void GetParentForm()
        {
            Control p = Parent;

            if (parentForm == null)
                for (; p != null; p = p.Parent)
                {
                    parentForm = p as FZ_FormBase.FZ_FormBase;
                    if (parentForm != null)
                    {
                        parentForm.Load += new EventHandler(ParentForm_Load);
                        break;
                    }
                }

            p = Parent;
            if (parentForm == null)
                for (; p != null; p = p.Parent)
                {
                    p.ParentChanged += new EventHandler(GetParentForm);
                }
        }

        #endregion

    }
}
