/*
 * A composite WinForms control that edits a lower and an upper limit through a LimitBox and two
 * trackbars, each with a decrease and an increase button beside it. Values are held as doubles in
 * limitBox and mirrored onto integer trackbars by multiplying by slider_scale, which is ten to the
 * power of DecimalDigits. User input goes from a trackbar or button into limitBox, then back
 * through the LowValue/UppValue setters, which clamp the value, update both views and raise the
 * change events. limitBox's DrawUpdate event drives OnDrawUpdate, which resyncs the trackbars
 * under the Nocheck flag and enables or disables buttons at the limits, while PushTimer repeats
 * steps while a button is held.
 */
using System;
using System.Windows.Forms;
using System.Drawing;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.Drawing.Design;
using System.Runtime.Serialization.Formatters;

using FZ_FormBase;

namespace FZ_CustomControl
{
  /// <summary>
  /// 上限値と下限値を2つのスライダで設定するコントロールです。
  /// </summary>
  public class LimitSlider : ControlBase
  {
    /// <summary>
    /// Trackbar that drops WM_CONTEXTMENU while it has no window handle or is hidden, answering
    /// with a zero result instead of passing the message on to TrackBar.
    /// </summary>
    private class TrackBarEx : TrackBar
    {
      private const int WM_CONTEXTMENU = 0x7B;
      protected override void WndProc(ref Message m)
      {
        if (m.Msg == WM_CONTEXTMENU)
        {
          if (IsHandleCreated == false || Visible == false)
          {
            m.Result = IntPtr.Zero;
            return;
          }
        }
        base.WndProc(ref m);
      }
    }
		
    #region 定数宣言
    /// <summary>
    /// Win32 WM_CONTEXTMENU message number used by this control's own WndProc; the nested trackbar
    /// declares its own copy.
    /// </summary>
    private const int WM_CONTEXTMENU = 0x7B;
    #endregion

    #region メンバ変数
    /// <summary>
    /// Context menus shared by the trackbar and both buttons of one side; their items are rebuilt
    /// in the Popup handlers each time a menu opens.
    /// </summary>
    private ContextMenu menuLow;
    private ContextMenu menuUpp;
    /// <summary>
    /// Menu entries carrying each side's parameter identifier; they survive the rebuilds and are
    /// re-added only when a parameter name is found.
    /// </summary>
    private UnitDataMenuItem menuLowDataIdent;
    private UnitDataMenuItem menuUppDataIdent;
    private ARRAYSTYLE arrayMode = ARRAYSTYLE.Horizontal;
    /// <summary>
    /// Delay in milliseconds between pressing a step button and the first repeated step.
    /// </summary>
    private int pushMargin = 500;
    /// <summary>
    /// Timer period in milliseconds for the repeated steps after the first one.
    /// </summary>
    private int interval = 100;
    /// <summary>
    /// Signed step that PushTimer applies on each tick, in value units; it is zero when no repeat
    /// is running.
    /// </summary>
    private double tickval = 0;
    /// <summary>
    /// Last value requested through LowValue/UppValue, before clamping; starting at NaN makes the
    /// first assignment always pass the equality check, because NaN equals nothing.
    /// </summary>
    private double low_val = Double.NaN;
    private double upp_val = Double.NaN;
    /// <summary>
    /// Factor between a value and a trackbar position, e.g. 100 when DecimalDigits is 2, so the
    /// value 1.25 sits at position 125.
    /// </summary>
    private int slider_scale = 1;
    /// <summary>
    /// Which side PushTimer steps: 0 for the lower value, 1 for the upper.
    /// </summary>
    private int changeObject = 0;
    /// <summary>
    /// True while OnDrawUpdate copies values onto the trackbars; it stops the trackbars from
    /// writing back and turns off the low/upp cross check in the setters.
    /// </summary>
    private bool Nocheck = false;
    /// <summary>
    /// Swaps the rows of the two trackbars in horizontal layout.
    /// </summary>
    private bool sldpos_rev = false;
    #endregion

    #region イベント
    public event EventHandler ValueChanged;
    public event EventHandler ValueChangedUpp;
    public event EventHandler ValueChangedLow;
    /// <summary>
    /// Raised by both value setters; like the two methods below, it does nothing while the
    /// inherited StopChangeEvent is set.
    /// </summary>
    public void OnValueChanged(System.EventArgs e)
    {
      if (StopChangeEvent)
      {
        return;
      }
      if (ValueChanged != null)
      {
        ValueChanged(this, e);
      }
    }
    public void OnValueChangedLow(System.EventArgs e)
    {
      if (StopChangeEvent)
      {
        return;
      }
      if (ValueChangedLow != null)
      {
        ValueChangedLow(this, e);
      }
    }
    public void OnValueChangedUpp(System.EventArgs e)
    {
      if (StopChangeEvent)
      {
        return;
      }
      if (ValueChangedUpp != null)
      {
        ValueChangedUpp(this, e);
      }
    }
    #endregion

    // コンストラクタ
    public LimitSlider()
    {
      InitializeComponent();
      // RefreshWindow is copied to limitBox again in ParentForm_Load, after the parent form has
      // loaded.
      limitBox.RefreshWindow = this.RefreshWindow;

      // ポップアップメニューのセットアップ
      menuLow = new ContextMenu();
      // Each side gets one menu holding its data-identifier item; the same menu instance is
      // attached to the trackbar and both buttons of that side.
      menuLow.Popup += new EventHandler(menuLow_Popup);

      menuLowDataIdent = new UnitDataMenuItem();
      menuLowDataIdent.Enabled = true;
      menuLowDataIdent.Click += new EventHandler(menuLowDataIdent_Click);
      menuLow.MenuItems.Add(menuLowDataIdent);

      menuUpp = new ContextMenu();
      menuUpp.Popup += new EventHandler(menuUpp_Popup);

      menuUppDataIdent = new UnitDataMenuItem();
      menuUppDataIdent.Enabled = true;
      menuUppDataIdent.Click += new EventHandler(menuUppDataIdent_Click);
      menuUpp.MenuItems.Add(menuUppDataIdent);

      btnUppLeft.ContextMenu = menuUpp;
      btnUppRight.ContextMenu = menuUpp;
      sldUpp.ContextMenu = menuUpp;

      btnLowLeft.ContextMenu = menuLow;
      btnLowRight.ContextMenu = menuLow;
      sldLow.ContextMenu = menuLow;

      // Whether a side can be edited follows the Enabled state of its value box in limitBox.
      limitBox.LowBox.EnabledChanged += new EventHandler(limitBox_Low_EnabledChanged);
      limitBox.UppBox.EnabledChanged += new EventHandler(limitBox_Upp_EnabledChanged);
      // The control itself carries no context menu; only its sub-controls do.
      ContextMenu = null;
    }
    // lowメニューが開く際
    private void menuLow_Popup(object sender, EventArgs e)
    {
      // The menu is rebuilt on every opening, so items never pile up.
      menuLow.MenuItems.Clear();

      // 可否チェック
      FZ_FormBase.FZ_FormBase baseForm = ParentForm as FZ_FormBase.FZ_FormBase;
      // An empty or null name means the identifier has no listed parameter for this form, and the
      // link item is then left out of the menu.
      string dataName = FZInterface.GetListedParameterName(baseForm, menuLowDataIdent.DataIdent);
      if (!string.IsNullOrEmpty(dataName))
      {
        int operation_disabled = FZInterface.GetOperationDisabled(baseForm);
        // The link item is disabled when the bit with value 4 is set in the form's
        // operation-disabled flags.
        if ((operation_disabled & 4) == 4)
        {
          menuLowDataIdent.Enabled = false;
        }
        else
        {
          menuLowDataIdent.Enabled = true;
        }
      }
      
      // SHIFTキーが押されているときはデータ情報をメニューに追加する。
      if (SharedClass.verifyFusionForm())
      {
        // When verifyFusionForm is true and Shift is held, text rows with DataType and DataIdent
        // are appended after the link item, or shown alone when no name was found.
        if ((ModifierKeys & (Keys.Shift)) == Keys.Shift)
        {
          if (string.IsNullOrEmpty(dataName))
          {
            menuLow.MenuItems.Add(string.Format("DataType : {0}", DataType.ToString()));
            menuLow.MenuItems.Add(string.Format("DataIdent : {0}", menuLowDataIdent.DataIdent));
          }
          else
          {
            menuLowDataIdent.Text = dataName;
            menuLow.MenuItems.Add(menuLowDataIdent);
            menuLow.MenuItems.Add(string.Format("DataType : {0}", DataType.ToString()));
            menuLow.MenuItems.Add(string.Format("DataIdent : {0}", menuLowDataIdent.DataIdent));
          }
        }
        else
        {
          if (!string.IsNullOrEmpty(dataName))
          {
            menuLowDataIdent.Text = dataName;
            menuLow.MenuItems.Add(menuLowDataIdent);
          }
        }
      }
      else
      {
        if (!string.IsNullOrEmpty(dataName))
        {
          menuLowDataIdent.Text = dataName;
          menuLow.MenuItems.Add(menuLowDataIdent);
        }
      }
    }

    // uppメニューが開く際
    private void menuUpp_Popup(object sender, EventArgs e)
    {
      // Built the same way as menuLow_Popup, but for the upper side's identifier.
      menuUpp.MenuItems.Clear();
      

      // 可否チェック
      FZ_FormBase.FZ_FormBase baseForm = ParentForm as FZ_FormBase.FZ_FormBase;
      string dataName = FZInterface.GetListedParameterName(baseForm, menuUppDataIdent.DataIdent);
      if (!string.IsNullOrEmpty(dataName))
      {
        int operation_disabled = FZInterface.GetOperationDisabled(baseForm);
        if ((operation_disabled & 4) == 4)
        {
          menuUppDataIdent.Enabled = false;
        }
        else
        {
          menuUppDataIdent.Enabled = true;
        }
      }

      // SHIFTキーが押されているときはデータ情報をメニューに追加する。
      if (SharedClass.verifyFusionForm())
      {
        if ((ModifierKeys & (Keys.Shift)) == Keys.Shift)
        {
          if (string.IsNullOrEmpty(dataName))
          {
            menuUpp.MenuItems.Add(string.Format("DataType : {0}", DataType.ToString()));
            menuUpp.MenuItems.Add(string.Format("DataIdent : {0}", menuUppDataIdent.DataIdent));
          }
          else
          {
            menuUppDataIdent.Text = dataName;
            menuUpp.MenuItems.Add(menuUppDataIdent);
            menuUpp.MenuItems.Add(string.Format("DataType : {0}", DataType.ToString()));
            menuUpp.MenuItems.Add(string.Format("DataIdent : {0}", menuUppDataIdent.DataIdent));
          }
        }
        else
        {
          if (!string.IsNullOrEmpty(dataName))
          {
            menuUppDataIdent.Text = dataName;
            menuUpp.MenuItems.Add(menuUppDataIdent);
          }
        }
      }
      else
      {
        if (!string.IsNullOrEmpty(dataName))
        {
          menuUppDataIdent.Text = dataName;
          menuUpp.MenuItems.Add(menuUppDataIdent);
        }
      }
    }

    // lowデーター配置一覧へのリンク
    private void menuLowDataIdent_Click(object sender, EventArgs e)
    {
      // The click opens the parameter list at this side's identifier through the inherited
      // JumpToParameterList.
      JumpToParameterList(menuLowDataIdent.DataIdent);
    }

    // uppデーター配置一覧へのリンク
    private void menuUppDataIdent_Click(object sender, EventArgs e)
    {
      JumpToParameterList(menuUppDataIdent.DataIdent);
    }

    /// <summary>
    /// ArrayMode and SliderStyle share arrayMode; either setter reorients the trackbars, relabels
    /// the buttons and redoes the layout through ChangeMode.
    /// </summary>
    public ARRAYSTYLE ArrayMode
    {
      get { return arrayMode; }
      set
      {
        arrayMode = value;
        ChangeMode();
        Invalidate();
      }
    }
    
    // 最大値
    public double MaxValue
    {
      get { return limitBox.MaxValue; }
      set
      {
        limitBox.MaxValue = value;
        // Tick spacing is only raised, to at least one hundredth of the range; e.g. Minimum 0 and
        // a maximum of 1000 give at least 10.
        sldLow.TickFrequency = (int)Math.Max(sldLow.TickFrequency, (value - sldLow.Minimum) / 100);
        sldUpp.TickFrequency = (int)Math.Max(sldUpp.TickFrequency, (value - sldUpp.Minimum) / 100);
        // Trackbar ranges are stored in scaled integers: with slider_scale 10, a maximum of 25.5
        // becomes 255.
        sldUpp.Maximum = (int)Math.Round(value * slider_scale, 0);
        sldLow.Maximum = (int)Math.Round(value * slider_scale, 0);
      }
    }

    // 最小値
    public double MinValue
    {
      get { return limitBox.MinValue; }
      set
      {
        limitBox.MinValue = value;
        sldLow.Minimum = (int)limitBox.MinValue;
        sldUpp.Minimum = (int)limitBox.MinValue;
        sldLow.TickFrequency = (int)Math.Max(sldLow.TickFrequency, (sldLow.Maximum - value) / 100);
        sldUpp.TickFrequency = (int)Math.Max(sldUpp.TickFrequency, (sldUpp.Maximum - value) / 100);
        // The trackbar minimum ends up as the value times slider_scale, rounded.
        sldLow.Minimum = (int)Math.Round(value * slider_scale, 0);
        sldUpp.Minimum = (int)Math.Round(value * slider_scale, 0);
      }
    }

    // 下限値
    public double LowValue
    {
      get { return limitBox.LowValue; }
      set
      {
        double val = value;
        // A request equal to the previous request is ignored, even if that earlier request was
        // clamped.
        if (low_val == val) return;
        low_val = val;
        // Unless Nocheck is set, the lower value cannot pass the upper one; e.g. with UppValue 50,
        // a request of 60 stores 50.
        if (!Nocheck)
          if (val > UppValue) val = UppValue;

        // Reaching either end of the range also stops any repeat in progress, so a held button
        // stops at the bound.
        if (val <= MinValue)
        {
          val = MinValue;
          PushTimer.Enabled = false;
          tickval = 0;
        }
        if (val >= MaxValue)
        {
          val = MaxValue;
          PushTimer.Enabled = false;
          tickval = 0;
        }
        // The clamped value goes to limitBox and, scaled, to the trackbar before both change
        // events are raised.
        limitBox.LowValue = val;
        sldLow.Value = (int)Math.Round(val * slider_scale, 0);
        OnValueChanged(new System.EventArgs());
        OnValueChangedLow(new System.EventArgs());
      }
    }

    // 上限値
    public double UppValue
    {
      get { return limitBox.UppValue; }
      set
      {
        double val = value;
        if (upp_val == val) return;
        upp_val = val;
        // Mirror of LowValue: unless Nocheck is set, the upper value is raised to at least
        // LowValue, and then it is clamped to the range.
        if (!Nocheck)
          if (val < LowValue) val = LowValue;
        if (val <= MinValue)
        {
          val = MinValue;
          PushTimer.Enabled = false;
          tickval = 0;
        }
        if (val >= MaxValue)
        {
          val = MaxValue;
          PushTimer.Enabled = false;
          tickval = 0;
        }

        limitBox.UppValue = val;
        sldUpp.Value = (int)Math.Round(val * slider_scale, 0);
        OnValueChanged(new System.EventArgs());
        OnValueChangedUpp(new System.EventArgs());
      }
    }

    // 小数点以下桁数指定
    public int DecimalDigits
    {
      get { return limitBox.DecimalDigits; }
      set
      {
        // Changing the digit count rescales every trackbar property through SetSliderScale.
        limitBox.DecimalDigits = value;
        SetSliderScale();
      }
    }

    // LargeChange変更
    public double LargeChange
    {
      // LargeChange, SmallChange and TickFrequency are stored on the trackbars in scaled units and
      // divided back on read; the getters read sldLow, and the setters set both bars alike.
      get { return (double)sldLow.LargeChange / (double)slider_scale; }
      set
      {
        sldLow.LargeChange = (int)Math.Round(value * slider_scale, 0);
        sldUpp.LargeChange = (int)Math.Round(value * slider_scale, 0);
      }
    }

    // SmallChange変更
    public double SmallChange
    {
      get { return (double)sldLow.SmallChange / (double)slider_scale; }
      set
      {
        sldLow.SmallChange = (int)Math.Round(value * slider_scale, 0);
        sldUpp.SmallChange = (int)Math.Round(value * slider_scale, 0);
      }
    }

    // 刻幅
    public double TickFrequency
    {
      get { return (double)sldLow.TickFrequency / (double)slider_scale; }
      set
      {
        sldLow.TickFrequency = (int)Math.Round(value * slider_scale, 0);
        sldUpp.TickFrequency = (int)Math.Round(value * slider_scale, 0);
      }
    }

    // 目盛の描き方
    public System.Windows.Forms.TickStyle TickStyle
    {
      get { return sldLow.TickStyle; }
      set
      {
        sldLow.TickStyle = value;
        sldUpp.TickStyle = value;
        Invalidate();
      }
    }

    // 長押しで連続変更が始まるまでの時間
    public int PushMargin
    {
      get { return pushMargin; }
      set { pushMargin = value; }
    }

    // 長押し時の連続変更間隔
    public int Interval
    {
      get { return interval; }
      set { interval = value; }
    }

    // スライダスタイル
    public ARRAYSTYLE SliderStyle
    {
      get { return arrayMode; }
      set
      {
        arrayMode = value;
        ChangeMode();
        Invalidate();
      }
    }

    // 上限限界値パラメータID
    public string DataIdentUpp
    {
      // Setting an identifier repaints that side's trackbar area at once and points the menu link
      // item at the same identifier.
      get { return limitBox.DataIdentUpp; }
      set
      {
        limitBox.DataIdentUpp = value;
        Invalidate(sldUpp.Bounds);
        Update();
        menuUppDataIdent.DataIdent = limitBox.DataIdentUpp;
      }
    }
    
    // 下限限界値パラメータID
    public string DataIdentLow
    {
      get { return limitBox.DataIdentLow; }
      set
      {
        limitBox.DataIdentLow = value;
        Invalidate(sldLow.Bounds);
        Update();
        menuLowDataIdent.DataIdent = limitBox.DataIdentLow;
      }
    }

    // データタイプ
    public new DATATYPE DataType
    {
      get { return base.DataType; }
      set
      {
        // The data type is also passed to limitBox, and both trackbars are repainted.
        base.DataType = value;
        limitBox.DataType = value;
        Invalidate(sldUpp.Bounds);
        Invalidate(sldLow.Bounds);
        Update();
      }
    }

    // 機番
    public new int UnitNo
    {
      get { return base.UnitNo; }
      set
      {
        base.UnitNo = value;
        limitBox.UnitNo = value;
      }
    }
    
    [DefaultValue(false)]
    public new bool ZeroPaddingIgnored
    {
      get { return base.ZeroPaddingIgnored; }
      set
      {
        base.ZeroPaddingIgnored = value;
        limitBox.ZeroPaddingIgnored = value;
      }
    }
    
    public bool SliderPosReverse
    {
      get { return sldpos_rev; }
      set
      {
        // OnResize is rerun so the row swap takes effect at once.
        sldpos_rev = value;
        OnResize(EventArgs.Empty);
      }
    }
	#region メソッド
    // スライダ倍率設定
    private void SetSliderScale()
    {
      // Multiplies by 10 once per decimal digit: DecimalDigits 3 gives 1000, and 0 gives 1.
      slider_scale = 1;
      for (int i = 0; i < limitBox.DecimalDigits; i++)
      {
        slider_scale *= 10;
      }
      // These self-assignments rerun the setters so the trackbar ranges and step sizes are
      // recomputed with the new slider_scale.
      MaxValue = MaxValue;
      MinValue = MinValue;
      SmallChange = SmallChange;
      LargeChange = LargeChange;
    }

    // 下側スライダの値が更新された時
    private void sldLow_ValueChanged(object sender, EventArgs e)
    {
      // Skipped while OnDrawUpdate is copying values onto the bar; otherwise the bar position is
      // turned back into a value, e.g. 125 / 100 = 1.25, and handed to limitBox.
      if (Nocheck) return;
      limitBox.LowValue = (double)sldLow.Value / slider_scale;
    }

    // 上側スライダの値が更新された時
    private void sldUpp_ValueChanged(object sender, EventArgs e)
    {
      if (Nocheck) return;
      limitBox.UppValue = (double)sldUpp.Value / slider_scale;
    }

    // スライダスタイルの変更
    private void ChangeMode()
    {
      // Horizontal labels the buttons with left and right arrows, vertical with down and up; the
      // ...Left buttons always decrease and the ...Right ones increase.
      if (arrayMode == ARRAYSTYLE.Horizontal)
      {
        sldLow.Orientation = Orientation.Horizontal;
        sldUpp.Orientation = Orientation.Horizontal;
        btnLowLeft.Text = "<";
        btnUppLeft.Text = "<";
        btnLowRight.Text = ">";
        btnUppRight.Text = ">";
      }
      else
      {
        sldLow.Orientation = Orientation.Vertical;
        sldUpp.Orientation = Orientation.Vertical;
        btnLowLeft.Text = "▼";
        btnUppLeft.Text = "▼";
        btnLowRight.Text = "▲";
        btnUppRight.Text = "▲";
      }

      // The layout depends on the orientation, so OnResize is rerun.
      OnResize(EventArgs.Empty);
    }
    #endregion
    #region オーバーライド
    // 描画
    protected override void OnPaint(PaintEventArgs e)
    {
      try
      {
        // After the base paint, the parent background is fetched and the buffer swapped; then each
        // trackbar takes its value box's colour when that colour is Red, Gold or Cyan, else the
        // control's own BackColor.
        base.OnPaint(e);
        GetBackgroundImageFromParent();
        SwapBuffers(e.Graphics);

        // 異常時色
        if (limitBox.LowBox.BackColor == Color.Red) sldLow.BackColor = Color.Red;
        else if (limitBox.LowBox.BackColor == Color.Gold) sldLow.BackColor = Color.Gold;
        else if (limitBox.LowBox.BackColor == Color.Cyan) sldLow.BackColor = Color.Cyan;
        else sldLow.BackColor = this.BackColor;

        if (limitBox.UppBox.BackColor == Color.Red) sldUpp.BackColor = Color.Red;
        else if (limitBox.UppBox.BackColor == Color.Gold) sldUpp.BackColor = Color.Gold;
        else if (limitBox.UppBox.BackColor == Color.Cyan) sldUpp.BackColor = Color.Cyan;
        else sldUpp.BackColor = this.BackColor;
      }
      catch (OutOfMemoryException exc)
      {
        // An out-of-memory error during painting is handed to SharedClass.ExceptionOutOfMemory
        // instead of propagating.
        SharedClass.ExceptionOutOfMemory(exc);
      }
    }

    // 親Formからロード時
    protected override void ParentForm_Load(object sender, EventArgs e)
    {
      base.ParentForm_Load(sender, e);
      // Runs once the parent form has loaded: RefreshWindow is passed on again, and OnDrawUpdate
      // syncs the trackbars and buttons with limitBox.
      limitBox.RefreshWindow = this.RefreshWindow;
      OnDrawUpdate(null, null);
    }

    // サイズ変更時
    protected override void OnResize(EventArgs e)
    {
      base.OnResize(e);
      int y;
      int y2;
      // Horizontal layout: width at least 100 and height fixed at 80; each trackbar fills the
      // width between its two buttons, e.g. 200 - 31 - 31 = 138.
      if (arrayMode == ARRAYSTYLE.Horizontal)
      {
        if (Width < 100) Width = 100;
        Height = 80;

        limitBox.Size = new Size(Width, limitBox.Height);
        sldLow.Size = new Size(Width - btnLowLeft.Width - btnLowRight.Width, sldLow.Height);
        sldUpp.Size = new Size(Width - btnUppLeft.Width - btnUppRight.Width, sldUpp.Height);

        // The upper row sits right below limitBox and the lower row one button height plus one
        // pixel further down; SliderPosReverse swaps the rows and brings the other bar to the
        // front.
        y = limitBox.Height;
        y2 = limitBox.Height + btnLowRight.Height + 1;
        if (sldpos_rev)
        {
          int ypos = y;
          y = y2;
          y2 = ypos;

          sldUpp.BringToFront();
        }
        else
        {
          sldLow.BringToFront();
        }

        sldUpp.Location = new Point(btnUppLeft.Width, y);
        btnUppRight.Location = new Point(btnUppLeft.Width + sldUpp.Width, y);
        btnUppLeft.Location = new Point(0, y);

        sldLow.Location = new Point(btnUppLeft.Width, y2);
        btnLowRight.Location = new Point(btnLowLeft.Width + sldLow.Width, y2);
        btnLowLeft.Location = new Point(0, y2);
      }
      else
      {
        // Vertical layout: at least 80 by 120; the lower column is centred at a quarter of the
        // width and the upper column at three quarters, e.g. at 20 and 60 for a width of 80.
        if (Width < 80) Width = 80;
        if (Height < 120) Height = 120;

        limitBox.Size = new Size(Width, limitBox.Height);
        // Trackbar length is what remains below limitBox after both buttons and a 5 pixel gap,
        // e.g. 120 - 20 - 29 - 29 - 5 = 37.
        sldLow.Size = new Size(sldLow.Width, Height - limitBox.Height - btnLowLeft.Height - btnLowRight.Height - 5);
        sldUpp.Size = new Size(sldUpp.Width, Height - limitBox.Height - btnUppLeft.Height - btnUppRight.Height - 5);

        y = Width / 4;
        y2 = Width * 3 / 4;

        // The increase button goes on top, the trackbar below it, and the decrease button below
        // the trackbar.
        btnLowRight.Location = new Point(y - (btnLowRight.Width / 2), limitBox.Height + 5);
        btnLowLeft.Location = new Point(btnLowRight.Location.X, limitBox.Height + 5 + btnLowLeft.Height + sldLow.Height);
        sldLow.Location = new Point(y - (sldLow.Width / 2), btnLowRight.Location.Y + btnLowRight.Height);

        btnUppRight.Location = new Point(y2 - (btnUppRight.Width / 2), limitBox.Height + 5);
        btnUppLeft.Location = new Point(btnUppRight.Location.X, limitBox.Height + 5 + btnUppLeft.Height + sldLow.Height);
        sldUpp.Location = new Point(y2 - (sldUpp.Width / 2), btnUppRight.Location.Y + btnUppRight.Height);
      }
    }

    protected override void WndProc(ref Message m)
    {
      // Handled as in TrackBarEx: the context-menu message is swallowed while the control has no
      // handle or is hidden.
      if (m.Msg == WM_CONTEXTMENU)
      {
        if (IsHandleCreated == false || Visible == false)
        {
          m.Result = IntPtr.Zero;
          return;
        }
      }
      base.WndProc(ref m);
    }
    #endregion

    #region イベント関数
    // upp減アイコンクリック
    private void btnUppLeft_Click(object sender, EventArgs e)
    {
      // Only a left click steps; the position moves by one SmallChange and stops at the trackbar
      // minimum, and sldUpp_ValueChanged then forwards it to limitBox.
      if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;
      sldUpp.Value = Math.Max(sldUpp.Minimum, sldUpp.Value - sldUpp.SmallChange);
    }

    // low減アイコンクリック
    private void btnLowLeft_Click(object sender, EventArgs e)
    {
      if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;
      sldLow.Value = Math.Max(sldLow.Minimum, sldLow.Value - sldLow.SmallChange);
    }

    // upp増アイコンクリック
    private void btnUppRight_Click(object sender, EventArgs e)
    {
      if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;
      // Increase counterpart of the decrease handlers, stopping at the trackbar maximum.
      sldUpp.Value = Math.Min(sldUpp.Maximum, sldUpp.Value + sldUpp.SmallChange);
    }

    // low増アイコンクリック
    private void btnLowRight_Click(object sender, EventArgs e)
    {
      if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;
      sldLow.Value = Math.Min(sldLow.Maximum, sldLow.Value + sldLow.SmallChange);
    }

    // upp減アイコン押下
    private void btnUppLeft_MouseDown(object sender, MouseEventArgs e)
    {
      // Pressing arms PushTimer with the longer pushMargin delay, and the first tick shortens the
      // period to interval; tickval is the step in value units, e.g. SmallChange 5 with scale 10
      // gives -0.5.
      if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;
      changeObject = 1;
      tickval = -(double)sldUpp.SmallChange / slider_scale;
      PushTimer.Interval = pushMargin;
      PushTimer.Enabled = true;
    }

    // low減アイコン押下
    private void btnLowLeft_MouseDown(object sender, MouseEventArgs e)
    {
      if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;
      changeObject = 0;
      tickval = -(double)sldLow.SmallChange / slider_scale;
      PushTimer.Interval = pushMargin;
      PushTimer.Enabled = true;
    }

    // upp増アイコン押下
    private void btnUppRight_MouseDown(object sender, MouseEventArgs e)
    {
      if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;
      changeObject = 1;
      tickval = (double)sldUpp.SmallChange / slider_scale;
      PushTimer.Interval = pushMargin;
      PushTimer.Enabled = true;
    }

    // low増アイコン押下
    private void btnLowRight_MouseDown(object sender, MouseEventArgs e)
    {
      if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;
      changeObject = 0;
      tickval = (double)sldLow.SmallChange / slider_scale;
      PushTimer.Interval = pushMargin;
      PushTimer.Enabled = true;
    }

    // 増減アイコン開放
    private void btn_MouseUp(object sender, MouseEventArgs e)
    {
      // Releasing any step button stops the repeat and clears the step.
      if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) return;
      PushTimer.Enabled = false;
      tickval = 0;
    }

    // Pushタイマ
    private void PushTimer_Tick(object sender, EventArgs e)
    {
      // After the first tick the timer runs at the repeat period; each step goes through LowValue
      // or UppValue, so clamping at a range end stops the timer.
      PushTimer.Interval = interval;
      if (changeObject == 0)
      {
        LowValue += tickval;
      }
      else
      {
        UppValue += tickval;
      }
    }

    // limitBoxのlow値が変更された時
    private void limitBox_ValueChangedLow(object sender, EventArgs e)
    {
      // A new lower value reported by limitBox is passed through LowValue to clamp it, sync the
      // trackbar and raise this control's events.
      LowValue = limitBox.LowValue;
    }

    // limitBoxのupp値が変更された時
    private void limitBox_ValueChangedUpp(object sender, EventArgs e)
    {
      UppValue = limitBox.UppValue;
    }

    // 各部値更新
    private void OnDrawUpdate(object sender, EventArgs e)
    {
      // Nocheck stays set for the whole update, so the trackbar ValueChanged handlers do not write
      // back and the setters skip the cross check; it is cleared at the end.
      Nocheck = true;
      // lim records that a step button went from enabled to disabled in this pass, meaning a limit
      // was just reached.
      bool lim = false;
      try
      {
        sldUpp.Value = (int)Math.Round(UppValue * slider_scale, 0);
        sldLow.Value = (int)Math.Round(LowValue * slider_scale, 0);

        if (!limitBox.LowBox.Enabled) btnLowLeft.Enabled = false;
        else
        {
          // Decrease is blocked at the minimum, and increase is blocked at the maximum or once the
          // lower bar reaches the upper; e.g. low 100 and upp 100 disables both the low increase
          // and the upp decrease.
          if (sldLow.Value <= sldLow.Minimum)
          {
            if (btnLowLeft.Enabled) lim = true;
            btnLowLeft.Enabled = false;
          }
          else if (limitBox.LowBox.Enabled)
          {
            btnLowLeft.Enabled = true;
          }
          if ((sldLow.Value >= sldLow.Maximum) || (sldLow.Value >= sldUpp.Value))
          {
            if (btnLowRight.Enabled) lim = true;
            btnLowRight.Enabled = false;
          }
          else if (limitBox.LowBox.Enabled)
          {
            btnLowRight.Enabled = true;
          }
        }

        if (!limitBox.UppBox.Enabled) btnUppLeft.Enabled = false;
        else
        {
          if ((sldUpp.Value <= sldUpp.Minimum) || (sldLow.Value >= sldUpp.Value))
          {
            if (btnUppLeft.Enabled) lim = true;
            btnUppLeft.Enabled = false;
          }
          else if (limitBox.UppBox.Enabled)
          {
            btnUppLeft.Enabled = true;
          }
          if (sldUpp.Value >= sldUpp.Maximum)
          {
            if (btnUppRight.Enabled) lim = true;
            btnUppRight.Enabled = false;
          }
          else if (limitBox.UppBox.Enabled)
          {
            btnUppRight.Enabled = true;
          }
        }

        // 異常時色
        if (limitBox.LowBox.BackColor == Color.Red) sldLow.BackColor = Color.Red;
        else if (limitBox.LowBox.BackColor == Color.Gold) sldLow.BackColor = Color.Gold;
        else if (limitBox.LowBox.BackColor == Color.Cyan) sldLow.BackColor = Color.Cyan;
        else sldLow.BackColor = this.BackColor;

        if (limitBox.UppBox.BackColor == Color.Red) sldUpp.BackColor = Color.Red;
        else if (limitBox.UppBox.BackColor == Color.Gold) sldUpp.BackColor = Color.Gold;
        else if (limitBox.UppBox.BackColor == Color.Cyan) sldUpp.BackColor = Color.Cyan;
        else sldUpp.BackColor = this.BackColor;
      }
      catch { }
      finally
      {
        try 
        {
          // A repeat that is still running is stopped once a button was just disabled, so holding
          // the button does not keep pressing against the limit.
          if (PushTimer.Enabled)
          {
            if (lim)
            {
              PushTimer.Enabled = false;
              tickval = 0;
            }
          }
        }
        catch { }
      }
      Nocheck = false;
    }

    // Low値ボックスのEnabledが変更された時
    private void limitBox_Low_EnabledChanged(object sender, EventArgs e)
    {
      // A disabled value box disables its side's trackbar and buttons and detaches the menu;
      // re-enabling it restores them and lets OnDrawUpdate decide which buttons apply.
      if (limitBox.LowBox.Enabled)
      {
        sldLow.Enabled = true;
        OnDrawUpdate(null, null);
        btnLowLeft.ContextMenu = menuLow;
        btnLowRight.ContextMenu = menuLow;
        sldLow.ContextMenu = menuLow;
      }
      else  // パラメータがなし
      {
        btnLowLeft.Enabled = false;
        sldLow.Enabled = false;
        btnLowRight.Enabled = false;
        btnLowLeft.ContextMenu = null;
        btnLowRight.ContextMenu = null;
        sldLow.ContextMenu = null;
      }
      Invalidate(sldLow.Bounds);
      Update();
    }

    // Upp値ボックスのEnabledが変更された時
    private void limitBox_Upp_EnabledChanged(object sender, EventArgs e)
    {
      if (limitBox.UppBox.Enabled)
      {
        sldUpp.Enabled = true;
        OnDrawUpdate(null, null);
        btnUppLeft.ContextMenu = menuUpp;
        btnUppRight.ContextMenu = menuUpp;
        sldUpp.ContextMenu = menuUpp;
      }
      else  // パラメータがなし
      {
        btnUppLeft.Enabled = false;
        sldUpp.Enabled = false;
        btnUppRight.Enabled = false;
        btnUppLeft.ContextMenu = null;
        btnUppRight.ContextMenu = null;
        sldUpp.ContextMenu = null;
      }
      Invalidate(sldUpp.Bounds);
      Update();
    }
    #endregion

    // Dispose

    #region デザイナ
    // 使用しているリソースに後始末をします。
    protected override void Dispose(bool disposing)
    {
      // components is disposed only when it exists; the child controls are released by the base
      // Dispose.
      if (disposing && (components != null))
      {
        components.Dispose();
      }
      base.Dispose(disposing);
    }

    #region Windows フォーム デザイナで生成されたコード

    // デザイナ サポートに必要なメソッドです。このメソッドの内容を
    // コード エディタで変更しないでください。
    private void InitializeComponent()
    {
      this.sldLow = new LimitSlider.TrackBarEx();
      this.sldUpp = new LimitSlider.TrackBarEx();
      this.btnUppRight = new ImageButton();
      this.btnLowRight = new ImageButton();
      this.btnLowLeft = new ImageButton();
      this.btnUppLeft = new ImageButton();
      this.limitBox = new LimitBox();
      this.PushTimer = new System.Windows.Forms.Timer();

      this.SuspendLayout();
      // 
      // sldLow
      // 
      this.sldLow.LargeChange = 10;
      this.sldLow.Location = new System.Drawing.Point(30, 50);
      this.sldLow.Maximum = 255;
      this.sldLow.Name = "sldLow";
      this.sldLow.Size = new System.Drawing.Size(140, 30);
      this.sldLow.TabIndex = 1;
      this.sldLow.TickFrequency = 25;
      this.sldLow.ValueChanged += new System.EventHandler(this.sldLow_ValueChanged);
      // 
      // sldUpp
      // 
      this.sldUpp.LargeChange = 10;
      this.sldUpp.Location = new System.Drawing.Point(30, 20);
      this.sldUpp.Maximum = 255;
      this.sldUpp.Name = "sldUpp";
      this.sldUpp.Size = new System.Drawing.Size(140, 30);
      this.sldUpp.TabIndex = 2;
      this.sldUpp.TickFrequency = 25;
      this.sldUpp.Value = 255;
      this.sldUpp.ValueChanged += new System.EventHandler(this.sldUpp_ValueChanged);
      // 
      // btnUppRight
      // 
      this.btnUppRight.BorderColor = System.Drawing.Color.Empty;
      this.btnUppRight.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
      this.btnUppRight.DataIdent = "";
      this.btnUppRight.DataType = FZ_CustomControl.DATATYPE.None;
      this.btnUppRight.DropDownMenu = null;
      this.btnUppRight.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Bold);
      this.btnUppRight.Icon = null;
      this.btnUppRight.IconDisabled = null;
      this.btnUppRight.ImageDisabled = null;
      this.btnUppRight.ImageEnabledOFF = null;
      this.btnUppRight.ImageEnabledON = null;
      this.btnUppRight.Location = new System.Drawing.Point(169, 21);
      this.btnUppRight.Name = "btnUppRight";
      this.btnUppRight.RefreshWindow = null;
      this.btnUppRight.Size = new System.Drawing.Size(31, 29);
      this.btnUppRight.StopChangeEvent = true;
      this.btnUppRight.TabIndex = 6;
      this.btnUppRight.Text = ">";
      this.btnUppRight.TextAlign = System.Drawing.ContentAlignment.TopCenter;
      this.btnUppRight.TextIdent = "";
      this.btnUppRight.TransparentBackground = false;
      this.btnUppRight.UnitNo = -1;
      this.btnUppRight.Click += new System.EventHandler(this.btnUppRight_Click);
      this.btnUppRight.MouseDown += new System.Windows.Forms.MouseEventHandler(this.btnUppRight_MouseDown);
      this.btnUppRight.MouseUp += new System.Windows.Forms.MouseEventHandler(this.btn_MouseUp);
      // 
      // btnLowRight
      // 
      this.btnLowRight.BorderColor = System.Drawing.Color.Empty;
      this.btnLowRight.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
      this.btnLowRight.DataIdent = "";
      this.btnLowRight.DataType = FZ_CustomControl.DATATYPE.None;
      this.btnLowRight.DropDownMenu = null;
      this.btnLowRight.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Bold);
      this.btnLowRight.Icon = null;
      this.btnLowRight.IconDisabled = null;
      this.btnLowRight.ImageDisabled = null;
      this.btnLowRight.ImageEnabledOFF = null;
      this.btnLowRight.ImageEnabledON = null;
      this.btnLowRight.Location = new System.Drawing.Point(169, 51);
      this.btnLowRight.Name = "btnLowRight";
      this.btnLowRight.RefreshWindow = null;
      this.btnLowRight.Size = new System.Drawing.Size(31, 29);
      this.btnLowRight.StopChangeEvent = true;
      this.btnLowRight.TabIndex = 5;
      this.btnLowRight.Text = ">";
      this.btnLowRight.TextAlign = System.Drawing.ContentAlignment.TopCenter;
      this.btnLowRight.TextIdent = "";
      this.btnLowRight.TransparentBackground = false;
      this.btnLowRight.UnitNo = -1;
      this.btnLowRight.Click += new System.EventHandler(this.btnLowRight_Click);
      this.btnLowRight.MouseDown += new System.Windows.Forms.MouseEventHandler(this.btnLowRight_MouseDown);
      this.btnLowRight.MouseUp += new System.Windows.Forms.MouseEventHandler(this.btn_MouseUp);
      // 
      // btnLowLeft
      // 
      this.btnLowLeft.BorderColor = System.Drawing.Color.Empty;
      this.btnLowLeft.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
      this.btnLowLeft.DataIdent = "";
      this.btnLowLeft.DataType = FZ_CustomControl.DATATYPE.None;
      this.btnLowLeft.DropDownMenu = null;
      this.btnLowLeft.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Bold);
      this.btnLowLeft.Icon = null;
      this.btnLowLeft.IconDisabled = null;
      this.btnLowLeft.ImageDisabled = null;
      this.btnLowLeft.ImageEnabledOFF = null;
      this.btnLowLeft.ImageEnabledON = null;
      this.btnLowLeft.Location = new System.Drawing.Point(0, 51);
      this.btnLowLeft.Name = "btnLowLeft";
      this.btnLowLeft.RefreshWindow = null;
      this.btnLowLeft.Size = new System.Drawing.Size(31, 29);
      this.btnLowLeft.StopChangeEvent = true;
      this.btnLowLeft.TabIndex = 4;
      this.btnLowLeft.Text = "<";
      this.btnLowLeft.TextAlign = System.Drawing.ContentAlignment.TopCenter;
      this.btnLowLeft.TextIdent = "";
      this.btnLowLeft.TransparentBackground = false;
      this.btnLowLeft.UnitNo = -1;
      this.btnLowLeft.Click += new System.EventHandler(this.btnLowLeft_Click);
      this.btnLowLeft.MouseDown += new System.Windows.Forms.MouseEventHandler(this.btnLowLeft_MouseDown);
      this.btnLowLeft.MouseUp += new System.Windows.Forms.MouseEventHandler(this.btn_MouseUp);
      // 
      // btnUppLeft
      // 
      this.btnUppLeft.BorderColor = System.Drawing.Color.Empty;
      this.btnUppLeft.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
      this.btnUppLeft.DataIdent = "";
      this.btnUppLeft.DataType = FZ_CustomControl.DATATYPE.None;
      this.btnUppLeft.DropDownMenu = null;
      this.btnUppLeft.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Bold);
      this.btnUppLeft.Icon = null;
      this.btnUppLeft.IconDisabled = null;
      this.btnUppLeft.ImageDisabled = null;
      this.btnUppLeft.ImageEnabledOFF = null;
      this.btnUppLeft.ImageEnabledON = null;
      this.btnUppLeft.Location = new System.Drawing.Point(0, 21);
      this.btnUppLeft.Name = "btnUppLeft";
      this.btnUppLeft.RefreshWindow = null;
      this.btnUppLeft.Size = new System.Drawing.Size(31, 29);
      this.btnUppLeft.StopChangeEvent = true;
      this.btnUppLeft.TabIndex = 3;
      this.btnUppLeft.Text = "<";
      this.btnUppLeft.TextAlign = System.Drawing.ContentAlignment.TopCenter;
      this.btnUppLeft.TextIdent = "";
      this.btnUppLeft.TransparentBackground = false;
      this.btnUppLeft.UnitNo = -1;
      this.btnUppLeft.Click += new System.EventHandler(this.btnUppLeft_Click);
      this.btnUppLeft.MouseDown += new System.Windows.Forms.MouseEventHandler(this.btnUppLeft_MouseDown);
      this.btnUppLeft.MouseUp += new System.Windows.Forms.MouseEventHandler(this.btn_MouseUp);
      // 
      // limitBox
      // 
      this.limitBox.ArrayMode = FZ_CustomControl.ARRAYSTYLE.Horizontal;
      this.limitBox.BackColor = System.Drawing.Color.White;
      this.limitBox.DataIdent = "";
      this.limitBox.DataIdentLow = "";
      this.limitBox.DataIdentUpp = "";
      this.limitBox.DataType = FZ_CustomControl.DATATYPE.None;
      this.limitBox.DecimalDigits = 0;
      this.limitBox.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F);
      this.limitBox.Location = new System.Drawing.Point(0, 0);
      this.limitBox.LowValue = 0;
      this.limitBox.MaxValue = 255;
      this.limitBox.MinValue = 0;
      this.limitBox.Name = "limitBox";
      this.limitBox.RefreshWindow = null;
      this.limitBox.Size = new System.Drawing.Size(200, 20);
      this.limitBox.StopChangeEvent = true;
      this.limitBox.TabIndex = 0;
      this.limitBox.Text = "limitBox";
      this.limitBox.TextIdent = "";
      this.limitBox.TransparentBackground = true;
      this.limitBox.UnitNo = -1;
      this.limitBox.UppValue = 255;
      this.limitBox.ValueChangedLow += new System.EventHandler(this.limitBox_ValueChangedLow);
      this.limitBox.DrawUpdate += new System.EventHandler(this.OnDrawUpdate);
      this.limitBox.ValueChangedUpp += new System.EventHandler(this.limitBox_ValueChangedUpp);
      // 
      // PushTimer
      // 
      this.PushTimer.Tick += new System.EventHandler(this.PushTimer_Tick);
      // 
      // LimitSlider
      // 
      this.Controls.Add(this.btnUppRight);
      this.Controls.Add(this.btnLowRight);
      this.Controls.Add(this.btnLowLeft);
      this.Controls.Add(this.btnUppLeft);
      this.Controls.Add(this.sldLow);
      this.Controls.Add(this.sldUpp);
      this.Controls.Add(this.limitBox);
      this.Size = new System.Drawing.Size(200, 80);
      this.TransparentBackground = true;
      this.ResumeLayout(false);

    }
    #endregion

    #region メンバ変数
    /// <summary> 
    /// 必要なデザイナ変数です。
    /// </summary>
    private System.ComponentModel.IContainer components;

    // コントロールメンバ変数
    private LimitBox limitBox;
    /// <summary>
    /// Trackbars hold scaled integer positions; a value equals the position divided by
    /// slider_scale.
    /// </summary>
    private TrackBarEx sldLow;
    private TrackBarEx sldUpp;
    /// <summary>
    /// The ...Left buttons decrease and the ...Right buttons increase their side, whatever the
    /// orientation.
    /// </summary>
    private ImageButton btnUppLeft;
    private ImageButton btnLowLeft;
    private ImageButton btnLowRight;
    private ImageButton btnUppRight;
    /// <summary>
    /// Drives repeated stepping while a step button is held: the first period is pushMargin, then
    /// interval.
    /// </summary>
    private System.Windows.Forms.Timer PushTimer;

    #endregion
    #endregion
  }
}
