/*
 * Binds a radio button to one stored data item (data type, unit number and data ident) in the
 * FZ_FormBase found among its ancestors. The button checks itself when the stored value equals
 * Value, and it writes Value back when the user checks it. All RadioButtonEx controls under the
 * same Parent act as one group: when one unlocked button gets a new DataType, UnitNo or DataIdent,
 * it pushes that value to every sibling. propertyLock starts true and blocks both this propagation
 * and write-back until ParentForm_Load or the first UpdateTargetData releases it. The background
 * shows the data state: Gold for a non-editable item (the button is also disabled), Cyan for an
 * assigned variable, Red after a rejected write.
 */
using System;
using System.Collections;
using System.Drawing;
using System.Data;
using System.Windows.Forms;

// for specifying Windows messages
using FZ_FormBase;
using ProcItemForm;

namespace FZ_CustomControl
{
    // RadioButtonEx Public Class
    public partial class RadioButtonEx : System.Windows.Forms.RadioButton
    {
        #region フィールド

        /// <summary>
        /// WndProc intercepts this context-menu request while the control has no handle or is
        /// hidden.
        /// </summary>
        private const Int32 WM_CONTEXTMENU = 0x007B;
        /// <summary>
        /// When true, the editability and variable checks use the FZInterface overloads that take
        /// this flag, and the editability check passes dataIdent by ref, so it may rewrite the
        /// field.
        /// </summary>
        public bool ZeroPaddingIgnored = false;
        /// <summary>
        /// Stays 0 until the first UpdateTargetData finishes GetDataProc. That first call runs
        /// locked and then releases the lock.
        /// </summary>
        private int runOnce = 0;
        private int unitNo = -1;
        private string dataIdent = "";
        private string textIdent = "";
        /// <summary>
        /// The value this button stands for. OnParentChanged only auto-numbers a button whose value
        /// is exactly -1, so the -9999 default is left untouched.
        /// </summary>
        private int value = -9999;
        /// <summary>
        /// Cleared and refilled on every popup by menu_Popup.
        /// </summary>
        private ContextMenu menu;
        /// <summary>
        /// Starts true. While true, the property setters only store their value, OnCheckedChanged
        /// writes nothing and does not call the base handler, and nothing propagates to siblings.
        /// It is also raised briefly on a target button while a sibling update or check runs.
        /// </summary>
        private bool propertyLock = true;
        private bool transp_background = true;
        /// <summary>
        /// Carries the data ident used for the parameter-name lookup. Its Text becomes that name,
        /// and clicking it jumps to the parameter list.
        /// </summary>
        private UnitDataMenuItem menuDataIdent;
        private DATATYPE dataType;
        /// <summary>
        /// Null until GetParentForm finds an FZ_FormBase ancestor. Every FZInterface call receives
        /// this reference.
        /// </summary>
        private FZ_FormBase.FZ_FormBase parentForm;
        private SetupImageWindow refreshwindow;
        /// <summary>
        /// RefreshStateBackColor computes this color and RefreshDefaultBackColor applies it. Gold
        /// also marks a non-editable item, and OnEnabledChanged uses that mark to keep the control
        /// disabled.
        /// </summary>
        private Color defaultColor;
        #endregion フィールド

        #region プロパティ
        public int Value
        {
            get
            {
                return this.value;
            }
            set
            {
                this.value = value;
            }
        }

        /// <summary>
        /// 連動させる画像ウィンドウ
        /// </summary>
        public SetupImageWindow RefreshWindow
        {
            get
            {
                return refreshwindow;
            }
            set
            {
                refreshwindow = value;
            }
        }

        /// <summary>
        /// データタイプ
        /// </summary>
        public virtual DATATYPE DataType
        {
            get
            {
                return this.dataType;
            }
            // The value is always stored. In design mode or while locked, the setter stops there.
            // Otherwise it assigns the same DataType to every RadioButtonEx in Parent.Controls,
            // including this one, and locks each target first so its own setter just stores and
            // returns. Parent must be non-null on the unlocked path.
            set
            {
                dataType = value;

                if (SharedClass.DesignMode())
                {
                    return;
                }
                if (propertyLock == true)
                {
                    return;
                }

                foreach (Control cntr in this.Parent.Controls)
                {
                    if (cntr != null)
                    {
                        RadioButtonEx rnb = cntr as RadioButtonEx;
                        if (rnb != null)
                        {
                            // Saving and restoring the sibling's own lock leaves it as it was: an
                            // unlocked sibling ends unlocked again.
                            bool before = rnb.propertyLock;
                            rnb.propertyLock = true;
                            rnb.DataType = value;
                            rnb.propertyLock = before;
                        }
                    }
                }

            }
        }

        /// <summary>
        /// ユニットNo
        /// </summary>
        public virtual int UnitNo
        {
            get
            {
                return this.unitNo;
            }
            // Unlike DataType, this setter has no design-mode check. An unlocked set therefore
            // propagates through Parent.Controls even in the designer.
            set
            {
                unitNo = value;
                if (propertyLock == true)
                {
                    return;
                }

                foreach (Control cntr in this.Parent.Controls)
                {
                    if (cntr != null)
                    {
                        RadioButtonEx rnb = cntr as RadioButtonEx;
                        if (rnb != null)
                        {
                            bool before = rnb.propertyLock;
                            rnb.propertyLock = true;
                            rnb.UnitNo = value;
                            rnb.propertyLock = before;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// データ識別子
        /// </summary>
        public virtual string DataIdent
        {
            get
            {
                return this.dataIdent;
            }
            // Stores the ident and copies it to the menu item. Then, under a temporary lock, it
            // reads the stored value, checks the button on a match and recolors it. The lock keeps
            // Checked = true from writing Value back through OnCheckedChanged. Any exception from
            // the read or the recolor is swallowed, and the earlier lock state is restored
            // afterwards.
            set
            {
                dataIdent = value;
                if (SharedClass.DesignMode())
                {
                    return;
                }

                bool before = propertyLock;
                propertyLock = true;

                // -1 is forwarded to GetData as its last argument.
                int readValue = -1;
                this.menuDataIdent.DataIdent = dataIdent;
                try
                {
                    readValue = GetData(readValue);
                    if (readValue == Value)
                    {
                        this.Checked = true;
                        this.Focus();
                    }
                    RefreshStateBackColor();
                    RefreshDefaultBackColor(false);
                }
                catch
                {
                }
                propertyLock = before;

                // Only a button that was unlocked before this set propagates. A sibling reached
                // through propagation was locked by the caller and stops here.
                if (propertyLock == true)
                {
                    return;
                }

                // Each sibling, this one included, receives the same ident and so does its own
                // read, check and recolor.
                foreach (Control cntr in this.Parent.Controls)
                {
                    RadioButtonEx rnb = cntr as RadioButtonEx;
                    if (rnb != null)
                    {
                        before = rnb.propertyLock;
                        rnb.propertyLock = true;
                        rnb.DataIdent = value;
                        rnb.propertyLock = before;
                    }
                }
            }
        }

        /// <summary>
        /// 背景色を設定
        /// </summary>
        public override Color BackColor
        {
            get
            {
                return base.BackColor;
            }
            set
            {
                base.BackColor = value;
            }
        }

        /// <summary>
        /// テキスト
        /// </summary>
        public virtual string TextIdent
        {
            get
            {
                return textIdent;
            }
            set
            {
                textIdent = value;
            }
        }

        /// <summary>
        /// 自分のプロパティや他のコントローラーのプロパティの値を更新させないようにする
        /// </summary>
        public bool PropertyLock
        {
            // Write-only, so outside code can hold or release the lock, for example before setting
            // properties in bulk.
            set
            {
                propertyLock = value;
            }
        }

        public bool TransparentBackground
        {
            get
            {
                return transp_background;
            }
            set
            {
                transp_background = value;
            }
        }
        #endregion

        #region 初期化
        /// <summary>
        /// 画面処理クラスのコンストラクタ
        /// </summary>
        public RadioButtonEx()
        {
            // The menu starts with the single data-ident item. menu_Popup rebuilds its contents
            // every time it opens.
            InitializeComponent();

            menu = new ContextMenu();
            menu.Popup += new System.EventHandler(menu_Popup);

            menuDataIdent = new UnitDataMenuItem();
            menuDataIdent.Enabled = true;
            menuDataIdent.Click += new System.EventHandler(menuDataIdent_Click);
            menu.MenuItems.Add(menuDataIdent);

            this.ContextMenu = menu;
        }
        #endregion

        #region データ更新
        /// <summary>
        /// 対象データを再取得する
        /// </summary>
        public void UpdateTargetData()
        {
            // The first call reads under the lock, so checking the button does not write back, and
            // then leaves the button unlocked. If GetDataProc throws, the exception is swallowed
            // before the unlock and runOnce stays 0, so the next call takes the first-time path
            // again.
            try
            {
                if (runOnce == 0)
                {
                    propertyLock = true;
                    GetDataProc();
                    propertyLock = false;
                    runOnce = 1;
                }
                else
                {
                    // Later calls run with whatever lock state is current. When unlocked, checking
                    // the button here goes through OnCheckedChanged and writes Value.
                    GetDataProc();
                }
            }
            catch
            {
            }
        }

        /// <summary>
        /// データ取得
        /// </summary>
        protected void GetDataProc()
        {
            // Only a UnitData item is read; other data types only get recolored. The button is
            // only ever set to checked here, never cleared.
            if (dataType == DATATYPE.UnitData)
            {
                int readValue = -1;
                readValue = GetData(readValue);
                if (readValue == Value && !Checked)
                {
                    this.Checked = true;
                }
            }
            RefreshStateBackColor();
            RefreshDefaultBackColor(false);
        }
        #endregion

        #region イベント

        /// <summary>
        /// 右クリックした際に発生するイベント処理
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void menu_Popup(object sender, EventArgs e)
        {
            // データ識別子にリストされているか存在するかの判定
            // 存在する場合は操作禁止かどうかの判定にする！
            this.menu.MenuItems.Clear();
            // If the ident is listed as a parameter, bit 4 of the operation-disabled flags decides
            // whether the item is enabled. For example, flags 5 (5 & 4 = 4) disable it and flags 3
            // (3 & 4 = 0) enable it. An unlisted ident leaves Enabled as it was.
            string pname = FZInterface.GetListedParameterName(parentForm, menuDataIdent.DataIdent);
            if (string.IsNullOrEmpty(pname) == false)
            {
                int d_disabled = FZInterface.GetOperationDisabled(parentForm);
                if ((d_disabled & 4) == 4)
                {
                    this.menuDataIdent.Enabled = false;
                }
                else
                {
                    this.menuDataIdent.Enabled = true;
                }
            }

            // データタイプとデータ識別子の情報も表示する！（開発支援メニュー）
            if (SharedClass.verifyFusionForm() && (Control.ModifierKeys & Keys.Shift) == Keys.Shift)
            {
                if (string.IsNullOrEmpty(pname))
                {
                    menu.MenuItems.Add(string.Format("DataType : {0}", this.DataType.ToString()));
                    menu.MenuItems.Add(string.Format("DataIdent : {0}", this.menuDataIdent.DataIdent));
                }
                else
                {
                    this.menuDataIdent.Text = pname;
                    menu.MenuItems.Add(this.menuDataIdent);
                    menu.MenuItems.Add(string.Format("DataType : {0}", this.DataType.ToString()));
                    menu.MenuItems.Add(string.Format("DataIdent : {0}", this.menuDataIdent.DataIdent));
                }
            }
            else
            {
                // Without Shift, the menu holds the data-ident item only when a parameter name was
                // found; otherwise it stays empty.
                if (string.IsNullOrEmpty(pname) == false)
                {
                    this.menuDataIdent.Text = pname;
                    menu.MenuItems.Add(this.menuDataIdent);
                }
            }
        }

        /// <summary>
        /// ユニットデータメニューを選択した際に発生するイベント
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void menuDataIdent_Click(object sender, EventArgs e)
        {
            // Uses the dataIdent field, which the DataIdent setter keeps equal to the menu item's
            // ident.
            FZInterface.JumpToParameterList(parentForm, this.dataType, this.dataIdent);
        }

        /// <summary>
        /// ラジオボタンの値が変更された場合に発生するイベント処理
        /// </summary>
        /// <param name="e"></param>
        protected override void OnCheckedChanged(EventArgs e)
        {
            // Only a change to checked while unlocked writes Value. Unchecking just reaches
            // base.OnCheckedChanged. While locked, not even the base handler runs, so
            // CheckedChanged subscribers miss programmatic changes.
            if (propertyLock == false)
            {
                if (Checked == true)
                {
                    //Value値をセット
                    int ret = TrySetData(this.value);
                    // Any nonzero result counts as a rejected write. The button re-reads the
                    // stored value, paints itself red and rechecks itself if the stored value
                    // still equals Value. It then paints every sibling red and, under each
                    // sibling's lock, checks the one whose Value equals the value read.
                    if (ret != 0)
                    {
                        bool before = propertyLock;
                        propertyLock = true;
                        int readValue = -1;
                        // This path passes 0 to GetData as its last argument, where the other
                        // reads pass -1.
                        readValue = GetData(0);

                        RefreshStateBackColor();
                        RefreshDefaultBackColor(true);
                        if (readValue == Value)
                        {
                            this.Checked = true;
                        }
                        propertyLock = before;

                        foreach (Control cntr in this.Parent.Controls)
                        {
                            RadioButtonEx rnb = cntr as RadioButtonEx;
                            if (rnb != null)
                            {
                                rnb.BackColor = Color.Red;

                                before = rnb.propertyLock;
                                rnb.propertyLock = true;
                                if (rnb.Value == readValue)
                                {
                                    rnb.Checked = true;
                                    rnb.propertyLock = before;
                                }
                                rnb.propertyLock = before;
                            }
                        }
                    }
                    else
                    {
                        // On a successful write, the button re-reads to confirm, recolors itself
                        // from defaultColor, and then copies its own BackColor to every sibling.
                        // This clears any red left by an earlier rejected write.
                        bool before = propertyLock;
                        propertyLock = true;
                        int readValue = -1;
                        readValue = GetData(readValue);
                        if (readValue == Value)
                        {
                            this.Checked = true;
                        }
                        RefreshStateBackColor();
                        RefreshDefaultBackColor(false);
                        propertyLock = before;

                        foreach (Control cntr in this.Parent.Controls)
                        {
                            RadioButtonEx rnb = cntr as RadioButtonEx;
                            if (rnb != null)
                            { //他のラジオボタンはデフォルト色！
                                rnb.BackColor = this.BackColor;
                            }
                        }
                    }
                }
                base.OnCheckedChanged(e);
            }
        }

        /// <summary>
        /// 親コントローラが変わった場合のイベント
        /// </summary>
        /// <param name="e"></param>
        protected override void OnParentChanged(EventArgs e)
        {
            // Resolves the parent form first. Then, only if value is -1 and a form was found, the
            // button numbers itself as the count of RadioButtonEx children of Parent minus one.
            // With three such children, value becomes 2.
            base.OnParentChanged(e);

            //親フォーム含めて取得
            GetParentForm();
            if (this.Parent != null)
            {
                if (this.value == -1)
                {
                    if (parentForm != null)
                    {
                        int lastIndex = -1;
                        foreach (Control cntr in this.Parent.Controls)
                        {
                            RadioButtonEx rnb = cntr as RadioButtonEx;
                            if (rnb != null)
                            {
                                lastIndex++;
                            }
                        }
                        this.value = lastIndex;
                    }
                }
            }
        }
        /// <summary>
        /// Windowsメッセージを受け付ける
        /// </summary>
        /// <param name="m"></param>
        protected override void WndProc(ref Message m)
        {
            //Windows Messageの取得にて右クリックイベント発生を短絡化
            if (m.Msg == WM_CONTEXTMENU)
            {
                // A context-menu request arriving with no handle or while hidden is answered with
                // a zero result and skips default processing, so no menu appears.
                if (this.IsHandleCreated == false || this.Visible == false)
                {
                    m.Result = System.IntPtr.Zero;
                    return;
                }
            }

            base.WndProc(ref m);
        }

        /// <summary>
        /// ロード時に発生するイベント処理
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        protected virtual void ParentForm_Load(object sender, EventArgs e)
        {
            try
            {
                // Replaces Text with the resource text resolved through textIdent. The current
                // Text is forwarded along with it.
                this.Text = GetText(this.Text);

                if (SharedClass.verifyFusionForm())
                {
                    // In the fusion context, a button on a ProcItemForm keeps its lock here.
                    // Elsewhere, a still-locked button releases every sibling and itself without
                    // reading any data.
                    ProcItemForm.ProcItemForm form = parentForm as ProcItemForm.ProcItemForm;
                    if (form == null)
                    {
                        // The first sibling whose Load handler runs unlocks the whole group, so
                        // the handlers of later siblings return here.
                        if (propertyLock == false)
                            return;

                        foreach (Control cntr in this.Parent.Controls)
                        {
                            RadioButtonEx rnb = cntr as RadioButtonEx;
                            if (rnb != null)
                            {
                                //親テーブル内のラジオボタンをすべてロック解除
                                rnb.propertyLock = false;
                            }
                        }
                        propertyLock = false;
                    }
                }
                else
                {
                    if (propertyLock == false)
                        return;

                    // Outside the fusion context, each sibling is checked if its Value matches the
                    // stored value. This happens while the sibling is still locked, so no write
                    // occurs, and the sibling is unlocked afterwards.
                    int intValue = -999;
                    foreach (Control cntr in this.Parent.Controls)
                    {
                        RadioButtonEx rnb = cntr as RadioButtonEx;
                        if (rnb != null)
                        {
                            // Each pass reads this button's own binding. The first pass forwards
                            // -999, and later passes forward the previous result.
                            intValue = GetData(intValue);
                            if (rnb.Value == intValue)
                            {
                                rnb.Checked = true;
                            }
                            //親テーブル内のラジオボタンをすべてロック解除
                            rnb.propertyLock = false;
                        }
                    }

                    propertyLock = false;
                }
            }
            catch (OutOfMemoryException Ex)
            {
                // Only OutOfMemoryException is handled here; any other exception propagates to the
                // Load caller.
                SharedClass.ExceptionOutOfMemory(Ex);
            }
        }
        #endregion

        #region フォーム共通
        /// <summary>
        /// In the fusion context, a non-editable item becomes Gold and the button is disabled. An
        /// editable item becomes Cyan if a variable is assigned, otherwise Empty. Outside that
        /// context the color is always Empty. Changing Enabled here runs OnEnabledChanged, which
        /// repaints from defaultColor.
        /// </summary>
        private void RefreshStateBackColor()
        {
            if (SharedClass.verifyFusionForm())
            {
                if (IsEditableParameter())
                {
                    // defaultColor must leave Gold before Enabled is set to true. Otherwise
                    // OnEnabledChanged would still see Gold and disable the button again.
                    if (defaultColor == Color.Gold)
                    {
                        defaultColor = Color.Empty;
                        this.Enabled = true;
                    }
                    if (IsVariableAssigned())
                    {
                        defaultColor = Color.Cyan;
                    }
                    else
                    {
                        defaultColor = Color.Empty;
                    }
                }
                else
                {
                    // Gold is set before disabling, so the repaint in OnEnabledChanged already
                    // uses Gold.
                    defaultColor = Color.Gold;
                    this.Enabled = false;
                }
            }
            else
            {
                defaultColor = Color.Empty;
            }
        }

        /// <summary>
        /// Red marks a rejected write. Any other repaint uses defaultColor, and Color.Empty makes a
        /// WinForms control fall back to its parent's background.
        /// </summary>
        private void RefreshDefaultBackColor(bool bError)
        {
            if (bError)
            {
                this.BackColor = Color.Red;
            }
            else
            {
                this.BackColor = defaultColor;
            }
            Invalidate();
        }

        /// <summary>
        /// パラメータ可変状態を返す
        /// </summary>
        /// <returns></returns>
        protected bool IsEditableParameter()
        {
            bool ret = false;
            if (ZeroPaddingIgnored == true)
            {
                ret = FZInterface.IsEditableParameter(parentForm, dataType, ref this.dataIdent, ZeroPaddingIgnored);
            }
            else
            {
                ret = FZInterface.IsEditableParameter(parentForm, dataType, this.dataIdent);
            }
            return ret;
        }

        /// <summary>
        /// 可変パラメータ値を返す
        /// </summary>
        /// <returns></returns>
        protected bool IsVariableAssigned()
        {
            bool ret = false;
            if (ZeroPaddingIgnored == true)
            {
                ret = FZInterface.IsVariableAssigned(parentForm, dataType, this.dataIdent, ZeroPaddingIgnored);
            }
            else
            {
                ret = FZInterface.IsVariableAssigned(parentForm, dataType, this.dataIdent);
            }
            return ret;
        }
        /// <summary>
        /// Re-enabling a button whose color is Gold immediately disables it again, through a nested
        /// call. As a result, a non-editable item cannot be enabled from outside. Each change also
        /// repaints from defaultColor.
        /// </summary>
        protected override void OnEnabledChanged(EventArgs e)
        {
            if (this.Enabled == true)
            {
                if (this.defaultColor == Color.Gold)
                {
                    this.Enabled = false;
                }
            }
            RefreshDefaultBackColor(false);
            base.OnEnabledChanged(e);
        }

        /// <summary>
        /// 連動画面の再表示
        /// </summary>
        private void RefreshImageWindow()
        {
            // Called after every SetData, TrySetData and SetFigure, whatever their result, so a
            // linked image window redraws.
            if (refreshwindow != null)
            {
                refreshwindow.Refresh();
            }
        }

        /// <summary>
        /// データセット
        /// </summary>
        /// <param name="data"></param>
        protected void SetData(int data)
        {
            FZInterface.SetData(parentForm, dataType, unitNo, this.dataIdent, data);
            RefreshImageWindow();
        }
        /// <summary>
        /// データセットを行ないながら判定
        /// </summary>
        /// <param name="data"></param>
        /// <returns>
        /// 0)正常
        /// -1)条件定数未登録
        /// -2)データ範囲外(Error値)
        /// </returns>
        protected int TrySetData(int data)
        {
            // The result comes straight from FZInterface. OnCheckedChanged treats any nonzero
            // result as a rejection.
            int ret = FZInterface.TrySetData(parentForm, dataType, unitNo, this.dataIdent, data);
            RefreshImageWindow();
            return ret;
        }

        /// <summary>
        /// データセット
        /// </summary>
        /// <param name="data"></param>
        protected void SetData(double data)
        {
            FZInterface.SetData(parentForm, dataType, unitNo, this.dataIdent, data);
            RefreshImageWindow();
        }

        /// <summary>
        /// データセット
        /// </summary>
        /// <param name="data"></param>
        protected void SetData(string data)
        {
            FZInterface.SetData(parentForm, dataType, unitNo, this.dataIdent, data);
            RefreshImageWindow();
        }

        /// <summary>
        /// データゲット
        /// </summary>
        /// <param name="data"></param>
        /// <returns></returns>
        protected int GetData(int data)
        {
            // The argument is forwarded as the last parameter. Callers here pass -1, 0 or -999.
            return FZInterface.GetData(parentForm, dataType, unitNo, this.dataIdent, data);
        }

        /// <summary>
        /// データゲット
        /// </summary>
        /// <param name="data"></param>
        /// <returns></returns>
        protected double GetData(double data)
        {
            return FZInterface.GetData(parentForm, dataType, unitNo, this.dataIdent, data);
        }

        /// <summary>
        /// データゲット
        /// </summary>
        /// <param name="data"></param>
        /// <returns></returns>
        protected string GetData(string data)
        {
            return FZInterface.GetData(parentForm, dataType, unitNo, this.dataIdent, data);
        }

        /// <summary>
        /// 図形リスト設定
        /// </summary>
        /// <param name="figureNo"></param>
        /// <param name="figure"></param>
        protected void SetFigure(int figureNo, ref int[] figure)
        {
            FZInterface.SetFigure(parentForm, dataType, unitNo, figureNo, ref figure);
            RefreshImageWindow();
        }

        /// <summary>
        /// 図形リスト取得
        /// </summary>
        /// <param name="figureNo"></param>
        /// <param name="type"></param>
        /// <param name="figure"></param>
        protected void GetFigure(int figureNo, int type, ref int[] figure)
        {
            FZInterface.GetFigure(parentForm, dataType, unitNo, figureNo, ref type, ref figure);
        }

        /// <summary>
        /// ユニットIdentを返す
        /// </summary>
        /// <param name="unitno"></param>
        /// <returns></returns>
        protected string GetUnitIdent(int unitno)
        {
            return FZInterface.GetUnitIdent(parentForm, unitno);
        }

        /// <summary>
        /// ユニットタイトルを返す
        /// </summary>
        /// <param name="unitno"></param>
        /// <returns></returns>
        protected string GetUnitTitle(int unitno)
        {
            return FZInterface.GetUnitTitle(parentForm, unitno);
        }

        /// <summary>
        /// ユニットリストを返す
        /// </summary>
        /// <param name="itemKind"></param>
        /// <param name="itemTitle"></param>
        /// <param name="itemIdent"></param>
        /// <returns></returns>
        protected int GetUnitList(int itemKind, ref ArrayList itemTitle, ref ArrayList itemIdent)
        {
            return FZInterface.GetUnitList(parentForm, itemKind, ref itemTitle, ref itemIdent);
        }

        /// <summary>
        /// プロパティテキスト識別子で入力されたテキストをリソースから返す
        /// </summary>
        /// <param name="text"></param>
        /// <returns></returns>
        protected string GetText(string text)
        {
            // Looks the text up through textIdent and passes the current text along with it.
            return FZInterface.GetText(parentForm, textIdent, text);
        }

        /// <summary>
        /// 識別子でテキストを指定して、入力されたテキストをリソースから返す
        /// </summary>
        /// <param name="textident"></param>
        /// <param name="text"></param>
        /// <returns></returns>
        protected string GetText(string textident, string text)
        {
            return FZInterface.GetText(parentForm, textident, text);
        }

        /// <summary>
        /// 親コントローラ変更イベント
        /// 親コントローラ取得
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void GetParentForm(object sender, EventArgs e)
        {
            // Attached to the ParentChanged event of each ancestor while no parent form has been
            // found, so re-parenting higher up the chain retries the search.
            GetParentForm();
        }

        /// <summary>
        /// 親コントローラ取得
        /// </summary>
        private void GetParentForm()
        {
            // Walks up from Parent to the first FZ_FormBase and subscribes ParentForm_Load to its
            // Load event. This walk runs only while parentForm is null, so a found form is not
            // searched for again. If none is found, every current ancestor gets a ParentChanged
            // handler instead.
            Control cntr = this.Parent;

            //親フォーム含めて取得
            if (parentForm == null)
            {
                while (cntr != null)
                {
                    parentForm = cntr as FZ_FormBase.FZ_FormBase;
                    if (parentForm != null)
                    {
                        parentForm.Load += new System.EventHandler(this.ParentForm_Load);
                        break;
                    }
                    else
                    {
                        //ユーザコントロールが包括されている場合
                        //親フォームまで遡る
                        cntr = cntr.Parent;

                        if (cntr == null)
                            break;
                    }
                }
            }

            //親フォームを取得していない場合ハンドラを登録しておく
            cntr = this.Parent;
            if (parentForm == null)
            {
                while (cntr != null)
                {
                    cntr.ParentChanged += new System.EventHandler(this.GetParentForm);

                    cntr = cntr.Parent;
                }
            }
        }
        #endregion
    }
}
