/*
 * Shows a calculation string in a label beside a "..." button that opens a CalcDialog for editing
 * it. Each change to the label text goes through TrySetData: a nonzero result restores the data
 * and paints the label red, while zero runs GetDataProc. The shared field defaultColor holds the
 * state colour: Gold for a non-editable parameter, which also disables the control, Cyan when a
 * variable is assigned, and White otherwise. RefreshStateBackColor sets defaultColor and must run
 * before RefreshDefaultBackColor, which reads it to colour the label.
 */
using FZ_ToolXP = FZ_CustomControl;
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;

namespace FZ_CustomControl
{
	/// <summary>
	/// Summary description for CalculationBox.
	/// </summary>
	public class CalculationBox : FZ_CustomControl.ControlBase
	{
		/// <summary>
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.Container components = null;
        /// <summary>
        /// Holds the calculation string; CalculateStr reads and writes its Text directly.
        /// </summary>
        private LabelEx textCalculate;
        private ImageButton btnCalculate;

		public CalculationBox()
		{
			// This call is required by the Windows.Forms Designer.
			InitializeComponent();

            textCalculate.BackColor = Color.White;

            // The child controls lose their context menus, so only the menu set on the control
            // itself applies.
            textCalculate.ContextMenu = null;
            btnCalculate.ContextMenu = null;
            this.ContextMenu = menu;
        }
        public event System.EventHandler CalculateChanged;

		#region Component Designer generated code
		/// <summary> 
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose(bool disposing)
		{
			if(disposing) 
			{
				if(components != null)
					components.Dispose();
			}
			base.Dispose (disposing);
		}
        private void InitializeComponent()
        {
            this.textCalculate = new FZ_CustomControl.LabelEx();
            this.btnCalculate = new FZ_CustomControl.ImageButton();
            this.SuspendLayout();
            // 
            // textCalculate
            // 
            this.textCalculate.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.textCalculate.DataIdent = "";
            this.textCalculate.DataType = FZ_CustomControl.DATATYPE.None;
            this.textCalculate.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(128)));
            this.textCalculate.Location = new System.Drawing.Point(2, 3);
            this.textCalculate.Name = "textCalculate";
            this.textCalculate.RefreshWindow = null;
            this.textCalculate.Size = new System.Drawing.Size(297, 14);
            this.textCalculate.StopChangeEvent = true;
            this.textCalculate.TabIndex = 0;
            this.textCalculate.TextAlign = System.Drawing.ContentAlignment.TopLeft;
            this.textCalculate.TextIdent = "";
            this.textCalculate.TransparentBackground = false;
            this.textCalculate.UnitNo = -1;
            this.textCalculate.TextChanged += new System.EventHandler(this.textCalculate_TextChanged);
            // 
            // btnCalculate
            // 
            this.btnCalculate.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.btnCalculate.BorderColor = System.Drawing.Color.Empty;
            this.btnCalculate.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
            this.btnCalculate.DataIdent = "";
            this.btnCalculate.DataType = FZ_CustomControl.DATATYPE.None;
            this.btnCalculate.DropDownMenu = null;
            this.btnCalculate.Font = new System.Drawing.Font("ＭＳ ゴシック", 7F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(128)));
            this.btnCalculate.Icon = null;
            this.btnCalculate.IconDisabled = null;
            this.btnCalculate.ImageDisabled = null;
            this.btnCalculate.ImageEnabledOFF = null;
            this.btnCalculate.ImageEnabledON = null;
            this.btnCalculate.Location = new System.Drawing.Point(300, 0);
            this.btnCalculate.Name = "btnCalculate";
            this.btnCalculate.RefreshWindow = null;
            this.btnCalculate.Size = new System.Drawing.Size(20, 20);
            this.btnCalculate.StopChangeEvent = true;
            this.btnCalculate.TabIndex = 1;
            this.btnCalculate.Text = "...";
            this.btnCalculate.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            this.btnCalculate.TextIdent = "";
            this.btnCalculate.TransparentBackground = false;
            this.btnCalculate.UnitNo = -1;
            this.btnCalculate.Click += new System.EventHandler(this.btnCalculate_Click);
            // 
            // CalculationBox
            // 
            this.Controls.Add(this.btnCalculate);
            this.Controls.Add(this.textCalculate);
            this.Size = new System.Drawing.Size(320, 20);
            this.ResumeLayout(false);

        }
		#endregion

		#region property

        /// <summary>
        /// No range check here; the value is only handed to the dialog in btnCalculate_Click.
        /// </summary>
        public int MaxLength
        {
            get
            {
                return max_length;
            }
            set
            {
                max_length = value;
            }
        }
        /// <summary>
        /// A null or empty caption makes the dialog title "CalcDialog".
        /// </summary>
        public string Caption;
        public string CalculateStr
        {
            get
            {
                return textCalculate.Text;
            }
            set
            {
                textCalculate.Text = value;
            }
        }
		#endregion

        /// <summary>
        /// 计算串、最大数据长度
        /// </summary>
        int max_length = 256;	

        /// <summary>
        /// Runs on every text change, including those made by RestoreDataProc and GetDataProc,
        /// unless StopChangeEvent is set.
        /// </summary>
        private void textCalculate_TextChanged(object sender, System.EventArgs e)
        {
            //如果修改Text属性值时不想触发该事件，将StopChangeEvent属性设为true 
            if (this.StopChangeEvent)
                return;

            //验证
            int res = this.TrySetData(this.CalculateStr);
            if (res != 0)
            {
                //出现错误时对数据复原
                this.RestoreDataProc();
                // RestoreDataProc already sets the colour with bError false, so this red call must
                // come after it or it would be overwritten.
                this.RefreshDefaultBackColor(true);
            }
            else
            {
                this.GetDataProc();
                this.RefreshDefaultBackColor(false);
            }

            this.Invalidate();

            //触发修改消息
            if (CalculateChanged != null)
            {
                // CalculateChanged is raised after both success and failure, and the sender passed
                // on is the label, not this control.
                CalculateChanged(sender, e);
            }
        }

        private void btnCalculate_Click(object sender, System.EventArgs e)
        {
            // 只允许鼠标左键操作，避免右键触发控件内部逻辑
            if (!FZ_ToolXP.SharedClass.verifyMouseButtons(e, MouseButtons.Left))
                return;

            CalcDialog dlgCalc = new CalcDialog();

            if (String.IsNullOrEmpty(Caption))
                dlgCalc.Text = "CalcDialog";
            else
                dlgCalc.Text = Caption;

            dlgCalc.MaxLength = MaxLength;
            dlgCalc.CalculateStr = textCalculate.Text;
            // The owner's TopMost flag is read before Owner is assigned and written back
            // afterwards; with no parent form it counts as false.
            bool bTopMost = (ParentForm == null) ? false : ParentForm.TopMost;
            dlgCalc.Owner = ParentForm;
            if (ParentForm != null)
            {
                ParentForm.TopMost = bTopMost;
            }

            dlgCalc.OwnerControl = this;
            _ShowDialog(dlgCalc, ParentForm, bTopMost);
            // The dialog is disposed once _ShowDialog returns.
            dlgCalc.Dispose();
        }

        protected override void OnPaint(System.Windows.Forms.PaintEventArgs e)
        {
            try
            {
                base.OnPaint (e);

                //背景色
                System.Drawing.Color col = Color.White;
                if (Enabled)
                    textCalculate.ForeColor = Color.Black;
                else
                    textCalculate.ForeColor = Color.Gray;

                // The control is filled with the label's background colour, so red, Gold or Cyan
                // extends under the frame.
                col = textCalculate.BackColor;

                e.Graphics.FillRectangle(new SolidBrush(col), 0, 0, this.Width, this.Height);
                
                //windows3d边框
                e.Graphics.DrawLine(new Pen(Color.FromArgb(128,128,128)), 0, 0, Width, 0);
                e.Graphics.DrawLine(new Pen(Color.FromArgb(128,128,128)), 0, 0, 0, Height);
                e.Graphics.DrawLine(new Pen(Color.FromArgb(64,64,64)), 1, 1, Width, 1);
                e.Graphics.DrawLine(new Pen(Color.FromArgb(64,64,64)), 1, 1, 1, Height);
                e.Graphics.DrawLine(new Pen(Color.FromArgb(212,208,200)), 1, Height-1, Width, Height-1);
            }
            catch (System.OutOfMemoryException oe)
            {
                FZ_ToolXP.SharedClass.ExceptionOutOfMemory(oe);
            }
        }

        protected override void OnResize(System.EventArgs e)
		{
			base.OnResize (e);
            // Height is fixed at 20 to match the button, and width has a minimum of 40; a resize
            // to 30x50 ends as 40x20.
            this.Height = 20;

            if (this.Width<40)
			{
				this.Width = 40;
			}
		}

        protected override void OnEnabledChanged(System.EventArgs e)      
        {
            // While the state colour is Gold, any attempt to enable the control is undone at once.
            if (this.Enabled  &&  this.defaultColor == Color.Gold )
            {
                this.Enabled = false;
            }

            this.RefreshDefaultBackColor(false);

			this.Invalidate();
	
			base.OnEnabledChanged (e);
        }

        protected override void GetDataProc()
        {
            // The current string is passed through GetData, and the result replaces it.
            this.CalculateStr = this.GetData(this.CalculateStr);
            this.RefreshStateBackColor();
            this.RefreshDefaultBackColor(false);
            this.Invalidate();
            //获得数据后的处理程序，派生类应该写
            //一般只用对界面进行重新刷新
            base.GetDataProc ();
        }

        private void RestoreDataProc()
        {
            this.CalculateStr = this.GetData("");
            this.RefreshStateBackColor();
            this.RefreshDefaultBackColor(false);
            this.Invalidate();
        }

        //刷新计算报警色
        Color defaultColor;
        private void RefreshStateBackColor()
        {
			// Outside a fusion form the state is always White, and Enabled is left alone.
			if(!FZ_ToolXP.SharedClass.verifyFusionForm())
			{
				defaultColor = System.Drawing.Color.White;
				return;
			}

			if(IsEditableParameter())
			{
				// Leaving the Gold state is the only path that re-enables the control here.
				if (defaultColor == System.Drawing.Color.Gold)
				{
					defaultColor = System.Drawing.Color.Empty;
					this.Enabled = true;
				}

				if(IsVariableAssigned())
					defaultColor = System.Drawing.Color.Cyan;
				else
                    defaultColor = System.Drawing.Color.White;
			}
			else
			{
				// A non-editable parameter is shown in Gold and disables the control, which
				// OnEnabledChanged then holds.
				defaultColor = System.Drawing.Color.Gold;
				this.Enabled = false;
			}

        }
        //刷新默认背景色
        private void RefreshDefaultBackColor(bool bError)
		{
			if (bError)
			{
				this.textCalculate.BackColor = System.Drawing.Color.Red;
				return;
			}

			if(this.Enabled)
			{
				this.textCalculate.BackColor = defaultColor;
			}
			else
			{
				// A disabled control keeps Gold or Cyan; any other colour falls back to Empty.
				if(defaultColor==System.Drawing.Color.Gold||defaultColor == System.Drawing.Color.Cyan)
					this.textCalculate.BackColor = defaultColor;
				else
					this.textCalculate.BackColor = System.Drawing.Color.Empty;

			}

			return;
        }

        protected override void OnChangeDataIdent() 
        {
            this.RefreshStateBackColor();
            this.RefreshDefaultBackColor(false);
            this.Invalidate();
            // Keeps menuDataIdent in step with the control's new DataIdent.
            menuDataIdent.DataIdent = this.DataIdent;
            base.OnChangeDataIdent();
        }

        protected override void OnChangeDataType()     
        {
            base.OnChangeDataType ();
        }
   }
}
