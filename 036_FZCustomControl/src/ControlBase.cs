/*
 * Provides a base Control for data-bound custom controls. It finds its hosting FZ_FormBase by
 * walking up the parent chain and hooks that form's Load event. All parameter reads and writes go
 * through FZInterface, keyed by that form, DataType, UnitNo and DataIdent. Drawing can use an
 * offscreen bitmap that derived code fills through GxOff and copies out with SwapBuffers; OnResize
 * rebuilds it and OnPaint creates it lazily. stop_changeevent is held true around GetDataProc
 * calls during loading, and a context menu shows the bound parameter's listed name and jumps to
 * the parameter list on click.
 */
#region Using Directives

using System;
using System.IO;
using System.Runtime.InteropServices;
using System.Text;
using System.Drawing;
using System.Windows.Forms;
using System.ComponentModel;
using System.Collections;

using FZ_FormBase;
using ProcItemForm;

#endregion


namespace FZ_CustomControl {
	/// <summary>
	/// ControlBase の概要の説明です。
	/// </summary>
	/// 
	public class ControlBase : Control {

		#region Declaration

		/// <summary>
		/// The setter runs OnStopChangeEventChange after storing the value; the internal writes to
		/// stop_changeevent in ParentForm_Load, UpdateTargetData and OnChangeDataIdent bypass the
		/// property, so they do not raise that hook.
		/// </summary>
		public bool StopChangeEvent{
			get {return stop_changeevent;}
			set {stop_changeevent=value; OnStopChangeEventChange();}
		}

		/// <summary>
		/// Starts true and stays true until ParentForm_Load or the first UpdateTargetData clears
		/// it.
		/// </summary>
		bool stop_changeevent=true;

		bool transparentBackground=true;
		/// <summary>
		/// Context-menu window message; WndProc intercepts it.
		/// </summary>
		const int WM_CONTEXTMENU = 0x007B;

		protected ContextMenu menu;
		protected UnitDataMenuItem menuDataIdent;

		/// <summary>
		/// Owned by this control: replaced in ReCreateOffscreen, created in OnPaint when missing,
		/// and disposed in Dispose.
		/// </summary>
		Bitmap bmpOffscreen;               // オフスクリーン用のイメージ
		Graphics gxOff;                    // オフスクリーン用 Graphics

		/// <summary>
		/// When false, OnPaint points gxOff at a fresh window Graphics on every paint instead of a
		/// bitmap.
		/// </summary>
		protected bool DoubleBufferEnabled = true;

		private DATATYPE dataType;
		int unitNo=-1;
		string dataIdent="";

		bool firstTake=true;

		string textIdent="";

		/// <summary>
		/// Set by GetParentForm and null until the control sits under an FZ_FormBase; every
		/// FZInterface call receives it.
		/// </summary>
		FZ_FormBase.FZ_FormBase parentForm;
		private SetupImageWindow refreshwindow;

		/// <summary>
		/// Records one handler subscribed on another object so RemoveEvent can detach it; eventStr
		/// is "Load" or "ParentChanged" and selects which event to unsubscribe.
		/// </summary>
		struct EventInfo{
			public string eventStr;
			public Control eventObj;
			public EventHandler funcAddr;
		}

		ArrayList EventList=new ArrayList();

		public bool ZeroPaddingIgnored;

		/// <summary>
		/// Two counter/frequency pairs: the coredll.dll entries are used on Windows CE and the
		/// kernel32.dll entries everywhere else, as chosen in Now.
		/// </summary>
		[DllImport("coredll.dll", EntryPoint = "QueryPerformanceCounter")]
		private static extern short QueryPerformanceCounterCE(ref long x);
		[DllImport("coredll.dll", EntryPoint = "QueryPerformanceFrequency")]
		private static extern short QueryPerformanceFrequencyCE(ref long x);
		[DllImport("kernel32.dll", EntryPoint = "QueryPerformanceCounter")]
		private static extern short QueryPerformanceCounterXP(ref long x);
		[DllImport("kernel32.dll", EntryPoint = "QueryPerformanceFrequency")]
		private static extern short QueryPerformanceFrequencyXP(ref long x);
		#endregion


		/// -------------------------------------------------------------
		/// <summary>
		/// コントロールの初期化
		/// </summary>
		/// -------------------------------------------------------------
		public ControlBase(){
			// At creation the menu holds only menuDataIdent; menu_Popup rebuilds its contents each
			// time it opens.
			stop_changeevent=true;
			menu = new ContextMenu();
			menu.Popup+=new System.EventHandler(this.menu_Popup);
			menuDataIdent = new UnitDataMenuItem();
			menuDataIdent.Enabled = true;
			menuDataIdent.Click+=new System.EventHandler(this.menuDataIdent_Click);
			menu.MenuItems.Add(menuDataIdent);

			// ちらつきを抑えるために OnPaint() 内で描画する
			SetStyle(ControlStyles.AllPaintingInWmPaint, false);
			//透過をサポートする
			SetStyle(ControlStyles.SupportsTransparentBackColor, true);
		}
		/// <summary>
		/// Rebuilds the menu on every open. str is the listed name for the item's identifier, and
		/// empty means the item is not listed. Shift plus verifyFusionForm adds plain DataType and
		/// DataIdent items. Without Shift, an unlisted item leaves the menu empty.
		/// </summary>
		private void menu_Popup(object sender, System.EventArgs e) 
		{
			menu.MenuItems.Clear();

			string str=GetListedParameterName(menuDataIdent.DataIdent);
			if(!String.IsNullOrEmpty(str)){
				// Disabled when the flags contain the EXT bit; for example, flags equal to EXT
				// combined with other bits, masked with EXT, give EXT, so the item is greyed out.
				int disable=FZInterface.GetOperationDisabled(parentForm);
				if((disable&((int)DISABLE_KIND.EXT)) == ((int)DISABLE_KIND.EXT))
					menuDataIdent.Enabled = false;
				else
					menuDataIdent.Enabled = true;
			}
			//開発画面からの実行の稼動中は[Shift]キーを押しながらなら，隠れ項目を表示
			if(SharedClass.verifyFusionForm() && (ModifierKeys & Keys.Shift) == Keys.Shift){
				if(String.IsNullOrEmpty(str)){
					menu.MenuItems.Add(String.Format("DataType : {0}", DataType.ToString()));
					menu.MenuItems.Add(String.Format("DataIdent : {0}", menuDataIdent.DataIdent));
				}else{
					menuDataIdent.Text = str;
					menu.MenuItems.Add(menuDataIdent);
					menu.MenuItems.Add(String.Format("DataType : {0}", DataType.ToString()));
					menu.MenuItems.Add(String.Format("DataIdent : {0}", menuDataIdent.DataIdent));
				}
			}else{
				if(!String.IsNullOrEmpty(str)){
					menuDataIdent.Text = str;
					menu.MenuItems.Add(menuDataIdent);
				}
			}
		}
		/// <summary>
		/// The status returned by JumpToParameterList is not used here.
		/// </summary>
		private void menuDataIdent_Click(object sender, System.EventArgs e) 
		{
			JumpToParameterList(menuDataIdent.DataIdent);
		}

		/// -------------------------------------------------------------
		/// <summary>
		/// ControlBase のファイナライザです。
		/// デストラクタ
		/// </summary>
		/// -------------------------------------------------------------
		protected override void Dispose( bool disposing ){
			// オフスクリーン用DCの削除
			if(bmpOffscreen != null){
				// Each field is nulled after disposal, so a later call (such as the finalizer
				// after an explicit Dispose) skips it.
				bmpOffscreen.Dispose();
				bmpOffscreen = null;
			}
			if(gxOff != null){
				gxOff.Dispose();
				gxOff = null;
			}
			// RemoveEvent detaches the Load and ParentChanged handlers added by GetParentForm, so
			// those objects stop calling into this control.
			parentForm=null;
			refreshwindow=null;
			RemoveEvent();

			base.Dispose(disposing);
		}

		~ControlBase(){
			Dispose (false);
		}

		#region Property Procedures
		/// -------------------------------------------------------------
		/// <summary>
		/// *Property*<br>
		/// 背景を透過するかどうかを取得/設定
		/// </summary>
		/// -------------------------------------------------------------
		public virtual bool TransparentBackground {
			// The setter only stores the flag; it takes effect at the next OnPaintBackground or
			// parent form Load.
			get {return transparentBackground;}
			set {transparentBackground=value;}
		}
		/// -------------------------------------------------------------
		/// <summary>
		/// *Property*<br>
		/// オフスクリーン用 Graphics
		/// </summary>
		/// -------------------------------------------------------------
		protected virtual Graphics GxOff{
			// Null until the first OnPaint, or a resize to a positive size with double buffering
			// on; derived drawing code should check it.
			get {return gxOff;}
		}
		protected Form ParentForm{
			get{return parentForm;}
		}
		/// <summary>
		/// In design mode the value is only stored; at runtime the OnChangeDataType hook also runs.
		/// </summary>
		public virtual DATATYPE DataType{
			get {return dataType;}
			set{
				dataType=value;
				if(SharedClass.DesignMode())
					return;
				OnChangeDataType();
			}
		}
		/// <summary>
		/// Unlike DataType and DataIdent, this raises its hook in design mode too.
		/// </summary>
		public virtual int UnitNo{
			get {return this.unitNo;}
			set {this.unitNo=value; OnChangeUnitNo();}
		}
		/// <summary>
		/// At runtime OnChangeDataIdent reloads the value through GetDataProc.
		/// </summary>
		public virtual string DataIdent{
			get {return this.dataIdent;}
			set {
				this.dataIdent=value;
				if(SharedClass.DesignMode())
					return;
				OnChangeDataIdent();
			}
		}
		public virtual string TextIdent{
			get {return this.textIdent;}
			set {textIdent=value;OnChangeTextIdent();}
		}
		/// <summary>
		/// The window given here is refreshed after each write through RefreshImageWindow.
		/// </summary>
		public SetupImageWindow RefreshWindow{
			get {return this.refreshwindow;}
			set {this.refreshwindow=value; OnChangeRefreshWindow();}
		}
		#endregion
		

		protected void RefreshImageWindow(){
			if(refreshwindow != null){
				refreshwindow.Refresh();
			}
		}

		/// -------------------------------------------------------------
		/// <summary>
		/// オフスクリーンの再生成
		/// </summary>
		/// -------------------------------------------------------------
		protected virtual void ReCreateOffscreen(){
			// Sizes the buffer to the current client area.
			ReCreateOffscreen(ClientSize.Width,ClientSize.Height);
		}

		/// <summary>
		/// Does nothing when double buffering is off or either size is zero or negative (e.g. a
		/// control collapsed to width 0), leaving the old buffer in place.
		/// </summary>
		protected virtual void ReCreateOffscreen(int width, int height){
			if (DoubleBufferEnabled) {
				if (width <= 0 || height <= 0) {
					return;
				}
			
				// オフスクリーン用DCの削除
				if(bmpOffscreen != null) 
					bmpOffscreen.Dispose();
			
				// オフスクリーン用のイメージを作る
				try { bmpOffscreen = new Bitmap(width,height); }
				catch {}
			
				// The Graphics is tied to the bitmap it came from, so it is recreated for the new
				// bitmap.
				if(gxOff != null)
					gxOff.Dispose();
				gxOff = Graphics.FromImage(bmpOffscreen);
			}
		}

		/// -------------------------------------------------------------
		/// <summary>
		/// オフスクリーンを背景色で塗りつぶす
		/// </summary>
		/// -------------------------------------------------------------
		protected internal virtual void GetBackgroundImageFromParent () {
			
			// Fills the whole control rectangle with this control's own BackColor; nothing is read
			// from the parent.
			if (gxOff == null) {
				return;
			}
			//背景描画
			Brush br = new SolidBrush(this.BackColor);
			gxOff.FillRectangle(br, 0, 0, this.Width, this.Height);
			br.Dispose();
		}

		/// -------------------------------------------------------------
		/// <summary>
		/// 指定したGraphics にバッファの内容を転送する
		/// </summary>
		/// <param name="gx">バッファの転送先の Graphics</param>
		/// -------------------------------------------------------------
		protected internal virtual void SwapBuffers(Graphics gx){
			// Copies the buffer unscaled at the origin; nothing is drawn when no buffer exists
			// yet.
			if(bmpOffscreen !=null){
				gx.DrawImage(bmpOffscreen,0,0);
			}
		}
		/// -------------------------------------------------------------
		/// <summary>
		/// FORMを画面中央に配置する
		/// </summary>
		/// <param name="dlg"></param>
		/// <returns></returns>
		/// -------------------------------------------------------------
		public static Point SetCenterScreen(Form dlg){
			//中央画面の座標
			int cntsrchWidth,cntsrchHeight;

			// The centre is the primary work area's centre when there is no owner, otherwise the
			// centre of the owner's outermost ancestor. Only the top-left is clamped. Example:
			// work area 800x600 at 0,0, no owner, dialog 200x100: centre 400,300 gives 300,250; a
			// 1000-wide dialog gives 400-500=-100, clamped to 0.
			Control owner=dlg.Owner;

			//PrimaryScreenの表示エリアを獲得する
			Rectangle rect=Screen.PrimaryScreen.WorkingArea;
			if(owner==null){
				cntsrchWidth=rect.Width/2;
				cntsrchHeight=rect.Height/2;
			}else{
				Control parentCtrl=owner;
				// Climbs to the outermost control, whose Left and Top are used as the reference
				// rectangle.
				while(parentCtrl.Parent!=null)
					parentCtrl=parentCtrl.Parent;
				cntsrchWidth=parentCtrl.Left+parentCtrl.Width/2;
				cntsrchHeight=parentCtrl.Top+parentCtrl.Height/2;
			}

			return new Point(Math.Max(rect.Left,cntsrchWidth-dlg.Width/2),Math.Max(rect.Top,cntsrchHeight-dlg.Height/2));
		}

		/// <summary>
		/// Returns "#ERROR" if any step throws. Each call opens and closes the text data, and
		/// literal backslash-n sequences become newlines.
		/// </summary>
		public static string GetControlText(string TEXT_ID){
			string str = "#ERROR";
			try{
				IntPtr textData = FZ_FormBase.FZ_FormBase.OpenTextData("FZ_CustomControl", 0);
				str = FZ_FormBase.FZ_FormBase.GetText(textData, TEXT_ID).Replace("\\n", "\n");
				FZ_FormBase.FZ_FormBase.CloseTextData(textData);
			}catch{

			}
			return str;
		}
		public static bool isPC(){
			return (FZ_FormBase.FZ_FormBase.GetSystemInfo(FZ_FormBase.FZ_FormBase.SystemInfoKind.Hardware) == -1);
		}
		public static bool isUIonPC(){
			return (0 == FZ_FormBase.FZ_FormBase.GetSystemInfo(FZ_FormBase.FZ_FormBase.SystemInfoKind.OsType));
		}
		/// <summary>
		/// No owner and topmost.
		/// </summary>
		public static DialogResult _ShowDialog(Form frm){
			return _ShowDialog(frm, null, true);
		}
		/// <summary>
		/// Strips the caption buttons and taskbar entry before the modal show; Owner is only
		/// assigned when one is given, so an existing Owner is kept otherwise.
		/// </summary>
		public static DialogResult _ShowDialog(Form frm, Form _ownerForm, bool topmost){
			frm.MinimizeBox=false;
			frm.MaximizeBox=false;
			frm.ControlBox=false;
			frm.ShowInTaskbar=false;
			if(_ownerForm!=null)
				frm.Owner=_ownerForm;
			frm.TopMost=topmost;

			return frm.ShowDialog();
		}

		#region overridden procedures
		/// -------------------------------------------------------------
		/// <summary>
		/// 描画用の Graphics を準備して描画する
		/// </summary>
		/// <param name="e"></param>
		/// -------------------------------------------------------------



		[EditorBrowsable(EditorBrowsableState.Advanced)]
		protected override void OnPaint(PaintEventArgs e){
			// Makes sure gxOff exists before base.OnPaint raises Paint. With double buffering, a
			// bitmap at client size is made only when missing; without it, the previous window
			// Graphics is disposed and replaced. Only OutOfMemoryException is handled here,
			// through SharedClass.
			try{
				if(DoubleBufferEnabled)
				{
					if(this.bmpOffscreen == null){
						this.bmpOffscreen = new Bitmap(ClientSize.Width, ClientSize.Height);
						gxOff = Graphics.FromImage(bmpOffscreen);
					}
				}else{
					if(gxOff != null)
						gxOff.Dispose();
					gxOff = CreateGraphics();
				}
				base.OnPaint(e);
			}catch(OutOfMemoryException ex){SharedClass.ExceptionOutOfMemory(ex);}
		}
		[EditorBrowsable(EditorBrowsableState.Advanced)]
		protected override void OnResize(EventArgs e){
			// Resizes the buffer and queues a repaint; without double buffering only the base
			// handler runs.
			if(DoubleBufferEnabled)
			{
				ReCreateOffscreen();
				Invalidate();
			}
			base.OnResize(e);
		}
		[EditorBrowsable(EditorBrowsableState.Advanced)]
		protected override void OnPaintBackground(PaintEventArgs e){
			// At runtime, transparency resets BackColor to Color.Empty before the background is
			// painted.
			if(SharedClass.DesignMode())
				base.OnPaintBackground(e);
			else{
				if(this.transparentBackground){
					if(firstTake)
						this.BackColor=Color.Empty;
				}
				base.OnPaintBackground(e);
			}
		}
		[EditorBrowsable(EditorBrowsableState.Advanced)]
		protected override void OnParentChanged(EventArgs e){
			// Queues a repaint, then retries the form lookup, which returns at once once a form is
			// known.
			this.Invalidate();	// 自動的にOnPaint()を呼ぶ

			base.OnParentChanged(e);
			GetParentForm();
		}
		protected override void WndProc(ref Message m){
			// While the handle is missing or the control is hidden, the message is answered with
			// zero and not passed on, so no menu appears.
			if (m.Msg ==  WM_CONTEXTMENU){
				if (!(this.IsHandleCreated == true && this.Visible == true)){
					m.Result = IntPtr.Zero;
					return;
				}
			}
			base.WndProc(ref m);
		}

		/// <summary>
		/// Runs on Load of the found form. When verifyFusionForm is true, nothing is loaded and the
		/// flag is cleared only for non-ProcItemForm parents. Otherwise GetDataProc runs with the
		/// flag true (non-ProcItemForm) or unchanged (ProcItemForm), then the flag is cleared.
		/// </summary>
		protected virtual void ParentForm_Load(object sender, EventArgs e){
			ProcItemForm.ProcItemForm procForm=parentForm as ProcItemForm.ProcItemForm;
			if(procForm == null)
				stop_changeevent=true;
			if(SharedClass.verifyFusionForm()){
				if(procForm == null)
					stop_changeevent=false;
			}else{
				GetDataProc();
				stop_changeevent=false;
			}
			if(transparentBackground)
				BackColor=Color.Empty;
		}
		/// <summary>
		/// Empty hook; derived controls read their values here.
		/// </summary>
		protected virtual void GetDataProc(){
		}

		/// <summary>
		/// 0 until the first UpdateTargetData call completes.
		/// </summary>
		int runOnce = 0;
		/// <summary>
		/// The first call wraps GetDataProc with the flag set and then leaves it false; later calls
		/// run with the current flag. Exceptions are swallowed.
		/// </summary>
		public virtual void UpdateTargetData(){
			try {
				if(runOnce==0
					){
					stop_changeevent=true;
					GetDataProc();
					stop_changeevent=false;
					runOnce=1;
				}else{
					GetDataProc();
				}
			}catch{}
		}

		protected virtual void OnChangeDataIdent(){
			try{
				// The previous flag value is restored after the reload, so a change made during
				// loading does not alter the caller's state.
				bool before=stop_changeevent;
				stop_changeevent=true;
				GetDataProc();
				stop_changeevent=before;
			}catch{}
		}
		/// <summary>
		/// Empty hooks for derived controls to override.
		/// </summary>
		protected virtual void OnChangeDataType(){}
		protected virtual void OnChangeUnitNo(){;}
		protected virtual void OnChangeRefreshWindow(){;}
		protected virtual void OnChangeTextIdent(){;}
		protected virtual void OnStopChangeEventChange(){;}
		#endregion


		/// <summary>
		/// Uses the control's data type with the given identifier and returns FZInterface's status.
		/// </summary>
		protected int JumpToParameterList(string jumpDataIdent){
			return FZInterface.JumpToParameterList(parentForm, dataType, jumpDataIdent);
		}
		protected string GetListedParameterName(string dataIdent){
			return FZInterface.GetListedParameterName(parentForm, dataIdent);
		}

		#region 値の読み書き
		/// <summary>
		/// Each write targets the control's form, type, unit and identifier, then refreshes
		/// RefreshWindow; the Try variants also return FZInterface's result.
		/// </summary>
		protected void SetData(int data){
			FZInterface.SetData(parentForm, dataType, unitNo, dataIdent, data);
			RefreshImageWindow();
		}
		protected int TrySetData(int data){
			int iret=FZInterface.TrySetData(parentForm, dataType, unitNo, dataIdent, data);
			RefreshImageWindow();
			return iret;
		}
		protected void SetData(double data){
			FZInterface.SetData(parentForm, dataType, unitNo, dataIdent, data);
			RefreshImageWindow();
		}
		protected int TrySetData(double data){
			int iret=FZInterface.TrySetData(parentForm, dataType, unitNo, dataIdent, data);
			RefreshImageWindow();
			return iret;
		}
		protected void SetData(string data){
			FZInterface.SetData(parentForm, dataType, unitNo, dataIdent, data);
			RefreshImageWindow();
		}
		protected int TrySetData(string data){
			int iret=FZInterface.TrySetData(parentForm, dataType, unitNo, dataIdent, data);
			RefreshImageWindow();
			return iret;
		}

		protected bool IsEditableFigure(int dataid_fig){
			return FZInterface.IsEditableFigure(parentForm, dataType, dataid_fig);
		}


		/// <summary>
		/// The ZeroPaddingIgnored overload takes dataIdent by ref, so FZInterface can rewrite the
		/// field directly without raising OnChangeDataIdent.
		/// </summary>
		protected bool IsEditableParameter(){
			bool _bret;
			if(ZeroPaddingIgnored)
				_bret=FZInterface.IsEditableParameter(parentForm, dataType, ref dataIdent, ZeroPaddingIgnored);
			else
				_bret=FZInterface.IsEditableParameter(parentForm, dataType, dataIdent);
			return _bret;
		}
		/// <summary>
		/// Unlike IsEditableParameter, dataIdent is passed by value here in both branches.
		/// </summary>
		protected bool IsVariableAssigned(){
			bool _bret;
			if(ZeroPaddingIgnored)
				_bret=FZInterface.IsVariableAssigned(parentForm, dataType, dataIdent, ZeroPaddingIgnored);
			else
				_bret=FZInterface.IsVariableAssigned(parentForm, dataType, dataIdent);
			return _bret;
		}
		/// <summary>
		/// The argument's type selects the int, double or string overload.
		/// </summary>
		protected int GetData(int data){
			return FZInterface.GetData(parentForm, dataType, unitNo, dataIdent, data);
		}
		protected double GetData(double data){
			return FZInterface.GetData(parentForm, dataType, unitNo, dataIdent, data);
		}
		protected string GetData(string data){
			return FZInterface.GetData(parentForm, dataType, unitNo, dataIdent, data);
		}

		/// <summary>
		/// Refreshes the image window after the write; GetFigure does not.
		/// </summary>
		protected int SetFigure(int figureNo, ref int[] figure){
			int _iRet=FZInterface.SetFigure(parentForm, dataType, unitNo, figureNo, ref figure);
			RefreshImageWindow();
			return _iRet;
		}

		protected void GetFigure(int figureNo, ref int type, ref int[] figure){
			FZInterface.GetFigure(parentForm, dataType, unitNo, figureNo, ref type, ref figure);
		}

		/// <summary>
		/// Uses the unit number passed in, not the control's UnitNo.
		/// </summary>
		protected string GetUnitIdent(int unitno){
			return FZInterface.GetUnitIdent(parentForm, unitno);
		}
		protected string GetUnitTitle(int unitno){
			return FZInterface.GetUnitTitle(parentForm, unitno);
		}



		/// <summary>
		/// Both lists are filled through ref and the count or status from FZInterface is returned.
		/// </summary>
		protected int GetUnitList(int itemKind, ref ArrayList itemTitle, ref ArrayList itemIdent){
			return FZInterface.GetUnitList(parentForm, itemKind, ref itemTitle, ref itemIdent);
		}
		#endregion

		#region テキストリソースでの文言表示
		/// <summary>
		/// Looks text up under the control's TextIdent; the second overload takes the identifier
		/// explicitly.
		/// </summary>
		protected string GetText(string text){
			return FZInterface.GetText(parentForm, textIdent, text);
		}
		protected string GetText(string textident, string text){
			return FZInterface.GetText(parentForm, textident, text);
		}
		#endregion

		

		/// <summary>
		/// Adapter so a ParentChanged event can re-run the lookup.
		/// </summary>
		private void GetParentForm(object sender, EventArgs e){
			GetParentForm();
		}

		/// <summary>
		/// Returns at once once a form is known. The first pass takes the nearest FZ_FormBase
		/// ancestor and hooks its Load. If none is found, every Form ancestor's Load is hooked, and
		/// so is the topmost ancestor's ParentChanged.
		/// </summary>
		private void GetParentForm(){
			if(parentForm!=null)
				return;
			Control parentCtrl=Parent;
			while(parentCtrl!=null){
				parentForm=parentCtrl as FZ_FormBase.FZ_FormBase;
				if(parentForm!=null){
					EventInfo info;
					info.eventObj=parentForm;
					info.funcAddr=new EventHandler(ParentForm_Load);
					info.eventStr="Load";
					parentForm.Load+=info.funcAddr;
					EventList.Add(info);
					break;
				}
				parentCtrl=parentCtrl.Parent;
			}
			if(parentForm==null){
				parentCtrl=Parent;
				while(parentCtrl!=null){
					Form ancestorForm=parentCtrl as Form;
					if(ancestorForm!=null){
						EventInfo info;
						info.eventObj=ancestorForm;
						info.eventStr="Load";
						info.funcAddr=new EventHandler(ParentForm_Load);
						ancestorForm.Load+=info.funcAddr;
						EventList.Add(info);
						
					}
					// When the topmost ancestor is later attached somewhere, ParentChanged re-runs
					// the search.
					if(parentCtrl.Parent==null){
						EventInfo info;
						info.eventStr="ParentChanged";
						info.eventObj=parentCtrl;
						info.funcAddr=new EventHandler(GetParentForm);
						parentCtrl.ParentChanged+=info.funcAddr;
						EventList.Add(info);
					}
					parentCtrl=parentCtrl.Parent;
				}
			}
		}

		/// <summary>
		/// Detaches every recorded handler, casting to Form for Load entries; exceptions during
		/// detaching are ignored.
		/// </summary>
		void RemoveEvent(){
			if(EventList==null)
				return;
			foreach(EventInfo info in EventList){
				if(info.eventObj!=null){
					try{
						switch(info.eventStr){
							case "Load":
								((Form)info.eventObj).Load-=info.funcAddr;
								break;
							case "ParentChanged":
								info.eventObj.ParentChanged-=info.funcAddr;
								break;
						}
					}catch{}
				}
			}
		}

		//マイクロ秒単位で取得するQueryPerformanceCounter
		public static long Now {
			get{
				long now=0;	// 時刻
				long freq=0;// 周波数
			
				// Picks the Windows CE or desktop entry points; the calls' return values are not
				// checked.
				if(Environment.OSVersion.Platform != PlatformID.WinCE){
					QueryPerformanceCounterXP(ref now);
					QueryPerformanceFrequencyXP(ref freq);
				}
				else{
					QueryPerformanceCounterCE(ref now);
					QueryPerformanceFrequencyCE(ref freq);
				}
				
				// Splitting into whole seconds and remainder keeps now*1000000 from overflowing.
				// Example: now=25,000,000 and freq=10,000,000 give 2*1,000,000 +
				// 5,000,000*1,000,000/10,000,000 = 2,500,000 µs.
				return now / freq * 1000000 + now % freq * 1000000 / freq;
			}
		}

		/// <summary>
		/// Skips index 0 and stops at the first zero entry; {x,5,7,0,9} writes "1:5" and "2:7"
		/// lines, then a separator. The text is appended to fname in Shift_JIS.
		/// </summary>
		public static void ShowDataL(long[] time, string fname){
			string str="";
			for(int i=1; i<time.Length; i++){
				if(time[i]==0)
					break;
				str=str + i.ToString() + ":" + time[i].ToString() + "\n";
			}

			using (
				StreamWriter sw = new StreamWriter(
				fname,
				true,
				System.Text.Encoding.GetEncoding("shift_jis")
				)
				)
			{
				sw.Write(str);
				sw.Write("------------------------\n");
			}
		}

		/// <summary>
		/// Static initializers run once on first use of the class; a failed lookup leaves "#ERROR",
		/// and semicolons in the texts become line breaks.
		/// </summary>
		static string errorTitle = GetControlText("MBOX_ERROR");
		static string errorCommonErr0 = GetControlText("COMMON_ERR0").Replace(";", "\r\n");
		static string errorCommonErr1 = GetControlText("COMMON_ERR1").Replace(";", "\r\n");
		internal static MessageDialog mesCommonErr0 = MessageDialog.Stock(errorCommonErr0, errorTitle, MessageBoxButtons.OK);
		internal static MessageDialog mesCommonErr1 = MessageDialog.Stock(errorCommonErr1, errorTitle, MessageBoxButtons.OK);
	}
}
