using System;
using System.Drawing;
using System.Windows.Forms;
using FZ_FormBase;

namespace FZ_CustomControl
{
	public partial class Keyboard : FZ_FormBase.FZ_FormBase
	{
		/// <summary>
		/// Builds the tabs and buttons; most character keys have no Click handler here.
		/// </summary>
		private void InitializeComponent()
		{
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Keyboard));
			this.txtString = new System.Windows.Forms.TextBox();
			this.tabControl = new System.Windows.Forms.TabControl();
			this.tabAlpabet = new System.Windows.Forms.TabPage();
			this.btnUp = new FZ_CustomControl.ImageButton();
			this.btnRight = new FZ_CustomControl.ImageButton();
			this.btnDown = new FZ_CustomControl.ImageButton();
			this.btnLeft = new FZ_CustomControl.ImageButton();
			this.btnSpace = new FZ_CustomControl.ImageButton();
			this.btnReturn = new FZ_CustomControl.ImageButton();
			this.btnCLR = new FZ_CustomControl.ImageButton();
			this.btnDEL = new FZ_CustomControl.ImageButton();
			this.btnBS = new FZ_CustomControl.ImageButton();
			this.btnN9 = new FZ_CustomControl.ImageButton();
			this.btnN8 = new FZ_CustomControl.ImageButton();
			this.btnNDiv = new FZ_CustomControl.ImageButton();
			this.btnN0 = new FZ_CustomControl.ImageButton();
			this.btnN1 = new FZ_CustomControl.ImageButton();
			this.btnN4 = new FZ_CustomControl.ImageButton();
			this.btnN7 = new FZ_CustomControl.ImageButton();
			this.btnN2 = new FZ_CustomControl.ImageButton();
			this.btnN5 = new FZ_CustomControl.ImageButton();
			this.btnNPlus = new FZ_CustomControl.ImageButton();
			this.btnNCamma = new FZ_CustomControl.ImageButton();
			this.btnNDot = new FZ_CustomControl.ImageButton();
			this.btnNTimes = new FZ_CustomControl.ImageButton();
			this.btnN6 = new FZ_CustomControl.ImageButton();
			this.btnNMinus = new FZ_CustomControl.ImageButton();
			this.btnN3 = new FZ_CustomControl.ImageButton();
			this.btnATrans = new FZ_CustomControl.ImageButton();
			this.btnAR = new FZ_CustomControl.ImageButton();
			this.btnAI = new FZ_CustomControl.ImageButton();
			this.btnAZ = new FZ_CustomControl.ImageButton();
			this.btnAQ = new FZ_CustomControl.ImageButton();
			this.btnAH = new FZ_CustomControl.ImageButton();
			this.btnAY = new FZ_CustomControl.ImageButton();
			this.btnAP = new FZ_CustomControl.ImageButton();
			this.btnAG = new FZ_CustomControl.ImageButton();
			this.btnAX = new FZ_CustomControl.ImageButton();
			this.btnAO = new FZ_CustomControl.ImageButton();
			this.btnAF = new FZ_CustomControl.ImageButton();
			this.btnAW = new FZ_CustomControl.ImageButton();
			this.btnAN = new FZ_CustomControl.ImageButton();
			this.btnAE = new FZ_CustomControl.ImageButton();
			this.btnAV = new FZ_CustomControl.ImageButton();
			this.btnAM = new FZ_CustomControl.ImageButton();
			this.btnAD = new FZ_CustomControl.ImageButton();
			this.btnAU = new FZ_CustomControl.ImageButton();
			this.btnAL = new FZ_CustomControl.ImageButton();
			this.btnAC = new FZ_CustomControl.ImageButton();
			this.btnAT = new FZ_CustomControl.ImageButton();
			this.btnAK = new FZ_CustomControl.ImageButton();
			this.btnAB = new FZ_CustomControl.ImageButton();
			this.btnAS = new FZ_CustomControl.ImageButton();
			this.btnAJ = new FZ_CustomControl.ImageButton();
			this.btnAA = new FZ_CustomControl.ImageButton();
			this.tabSymbol = new System.Windows.Forms.TabPage();
			this.btnS28 = new FZ_CustomControl.ImageButton();
			this.btnS18 = new FZ_CustomControl.ImageButton();
			this.btnS08 = new FZ_CustomControl.ImageButton();
			this.btnS27 = new FZ_CustomControl.ImageButton();
			this.btnS17 = new FZ_CustomControl.ImageButton();
			this.btnS07 = new FZ_CustomControl.ImageButton();
			this.btnS26 = new FZ_CustomControl.ImageButton();
			this.btnS16 = new FZ_CustomControl.ImageButton();
			this.btnS06 = new FZ_CustomControl.ImageButton();
			this.btnS25 = new FZ_CustomControl.ImageButton();
			this.btnS15 = new FZ_CustomControl.ImageButton();
			this.btnS05 = new FZ_CustomControl.ImageButton();
			this.btnS24 = new FZ_CustomControl.ImageButton();
			this.btnS14 = new FZ_CustomControl.ImageButton();
			this.btnS04 = new FZ_CustomControl.ImageButton();
			this.btnS32 = new FZ_CustomControl.ImageButton();
			this.btnS23 = new FZ_CustomControl.ImageButton();
			this.btnS13 = new FZ_CustomControl.ImageButton();
			this.btnS03 = new FZ_CustomControl.ImageButton();
			this.btnS22 = new FZ_CustomControl.ImageButton();
			this.btnS12 = new FZ_CustomControl.ImageButton();
			this.btnS02 = new FZ_CustomControl.ImageButton();
			this.btnS31 = new FZ_CustomControl.ImageButton();
			this.btnS21 = new FZ_CustomControl.ImageButton();
			this.btnS11 = new FZ_CustomControl.ImageButton();
			this.btnS01 = new FZ_CustomControl.ImageButton();
			this.btnS30 = new FZ_CustomControl.ImageButton();
			this.btnS20 = new FZ_CustomControl.ImageButton();
			this.btnS10 = new FZ_CustomControl.ImageButton();
			this.btnS00 = new FZ_CustomControl.ImageButton();
			this.tabJapanese = new System.Windows.Forms.TabPage();
			this.btnJEnter = new FZ_CustomControl.ImageButton();
			this.btnJTrans = new FZ_CustomControl.ImageButton();
			this.btnJChange = new FZ_CustomControl.ImageButton();
			this.btnJMaru = new FZ_CustomControl.ImageButton();
			this.btnJTen = new FZ_CustomControl.ImageButton();
			this.btnJPoint = new FZ_CustomControl.ImageButton();
			this.btnJRo = new FZ_CustomControl.ImageButton();
			this.btnJPeriod = new FZ_CustomControl.ImageButton();
			this.btnJMo = new FZ_CustomControl.ImageButton();
			this.btnJHo = new FZ_CustomControl.ImageButton();
			this.btnJLine = new FZ_CustomControl.ImageButton();
			this.btnJRe = new FZ_CustomControl.ImageButton();
			this.btnJCamma = new FZ_CustomControl.ImageButton();
			this.btnJMe = new FZ_CustomControl.ImageButton();
			this.btnJHe = new FZ_CustomControl.ImageButton();
			this.btnJNn = new FZ_CustomControl.ImageButton();
			this.btnJRu = new FZ_CustomControl.ImageButton();
			this.btnJYo = new FZ_CustomControl.ImageButton();
			this.btnJMu = new FZ_CustomControl.ImageButton();
			this.btnJHu = new FZ_CustomControl.ImageButton();
			this.btnJWo = new FZ_CustomControl.ImageButton();
			this.btnJRi = new FZ_CustomControl.ImageButton();
			this.btnJYu = new FZ_CustomControl.ImageButton();
			this.btnJMi = new FZ_CustomControl.ImageButton();
			this.btnJHi = new FZ_CustomControl.ImageButton();
			this.btnJWa = new FZ_CustomControl.ImageButton();
			this.btnJRa = new FZ_CustomControl.ImageButton();
			this.btnJYa = new FZ_CustomControl.ImageButton();
			this.btnJMa = new FZ_CustomControl.ImageButton();
			this.btnJHa = new FZ_CustomControl.ImageButton();
			this.btnJNo = new FZ_CustomControl.ImageButton();
			this.btnJTo = new FZ_CustomControl.ImageButton();
			this.btnJSo = new FZ_CustomControl.ImageButton();
			this.btnJKo = new FZ_CustomControl.ImageButton();
			this.btnJO = new FZ_CustomControl.ImageButton();
			this.btnJNe = new FZ_CustomControl.ImageButton();
			this.btnJTe = new FZ_CustomControl.ImageButton();
			this.btnJSe = new FZ_CustomControl.ImageButton();
			this.btnJKe = new FZ_CustomControl.ImageButton();
			this.btnJE = new FZ_CustomControl.ImageButton();
			this.btnJNu = new FZ_CustomControl.ImageButton();
			this.btnJTu = new FZ_CustomControl.ImageButton();
			this.btnJSu = new FZ_CustomControl.ImageButton();
			this.btnJKu = new FZ_CustomControl.ImageButton();
			this.btnJU = new FZ_CustomControl.ImageButton();
			this.btnJNi = new FZ_CustomControl.ImageButton();
			this.btnJTi = new FZ_CustomControl.ImageButton();
			this.btnJSi = new FZ_CustomControl.ImageButton();
			this.btnJKi = new FZ_CustomControl.ImageButton();
			this.btnJI = new FZ_CustomControl.ImageButton();
			this.btnJNa = new FZ_CustomControl.ImageButton();
			this.btnJTa = new FZ_CustomControl.ImageButton();
			this.btnJSa = new FZ_CustomControl.ImageButton();
			this.btnJKa = new FZ_CustomControl.ImageButton();
			this.btnJA = new FZ_CustomControl.ImageButton();
			this.skbKeyboard = new FZ_CustomControl.SoftKeyboard2();
			this.lblTooLong = new FZ_CustomControl.LabelEx();
			this.btnCancel = new FZ_CustomControl.ImageButton();
			this.btnOK = new FZ_CustomControl.ImageButton();
			this.tabControl.SuspendLayout();
			this.tabAlpabet.SuspendLayout();
			this.tabSymbol.SuspendLayout();
			this.tabJapanese.SuspendLayout();
			this.SuspendLayout();
			// 
			// txtString
			// 
			this.txtString.AcceptsReturn = true;
			this.txtString.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.txtString.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
			this.txtString.Location = new System.Drawing.Point(6, 3);
			this.txtString.Multiline = true;
			this.txtString.Name = "txtString";
			this.txtString.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
			this.txtString.Size = new System.Drawing.Size(751, 60);
			this.txtString.TabIndex = 0;
			this.txtString.TextChanged += new System.EventHandler(this.txtString_TextChanged);
			this.txtString.KeyDown += new System.Windows.Forms.KeyEventHandler(this.txtString_KeyDown);
			this.txtString.KeyUp += new System.Windows.Forms.KeyEventHandler(this.txtString_KeyUp);
			this.txtString.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtString_KeyPress);
			// 
			// tabControl
			// 
			this.tabControl.Controls.Add(this.tabAlpabet);
			this.tabControl.Controls.Add(this.tabSymbol);
			this.tabControl.Controls.Add(this.tabJapanese);
			this.tabControl.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.tabControl.Location = new System.Drawing.Point(6, 69);
			this.tabControl.Name = "tabControl";
			this.tabControl.SelectedIndex = 0;
			this.tabControl.Size = new System.Drawing.Size(752, 248);
			this.tabControl.TabIndex = 1;
			this.tabControl.SelectedIndexChanged += new System.EventHandler(this.tabControl_SelectedIndexChanged);
			// 
			// tabAlpabet
			// 
			this.tabAlpabet.Controls.Add(this.btnUp);
			this.tabAlpabet.Controls.Add(this.btnRight);
			this.tabAlpabet.Controls.Add(this.btnDown);
			this.tabAlpabet.Controls.Add(this.btnLeft);
			this.tabAlpabet.Controls.Add(this.btnSpace);
			this.tabAlpabet.Controls.Add(this.btnReturn);
			this.tabAlpabet.Controls.Add(this.btnCLR);
			this.tabAlpabet.Controls.Add(this.btnDEL);
			this.tabAlpabet.Controls.Add(this.btnBS);
			this.tabAlpabet.Controls.Add(this.btnN9);
			this.tabAlpabet.Controls.Add(this.btnN8);
			this.tabAlpabet.Controls.Add(this.btnNDiv);
			this.tabAlpabet.Controls.Add(this.btnN0);
			this.tabAlpabet.Controls.Add(this.btnN1);
			this.tabAlpabet.Controls.Add(this.btnN4);
			this.tabAlpabet.Controls.Add(this.btnN7);
			this.tabAlpabet.Controls.Add(this.btnN2);
			this.tabAlpabet.Controls.Add(this.btnN5);
			this.tabAlpabet.Controls.Add(this.btnNPlus);
			this.tabAlpabet.Controls.Add(this.btnNCamma);
			this.tabAlpabet.Controls.Add(this.btnNDot);
			this.tabAlpabet.Controls.Add(this.btnNTimes);
			this.tabAlpabet.Controls.Add(this.btnN6);
			this.tabAlpabet.Controls.Add(this.btnNMinus);
			this.tabAlpabet.Controls.Add(this.btnN3);
			this.tabAlpabet.Controls.Add(this.btnATrans);
			this.tabAlpabet.Controls.Add(this.btnAR);
			this.tabAlpabet.Controls.Add(this.btnAI);
			this.tabAlpabet.Controls.Add(this.btnAZ);
			this.tabAlpabet.Controls.Add(this.btnAQ);
			this.tabAlpabet.Controls.Add(this.btnAH);
			this.tabAlpabet.Controls.Add(this.btnAY);
			this.tabAlpabet.Controls.Add(this.btnAP);
			this.tabAlpabet.Controls.Add(this.btnAG);
			this.tabAlpabet.Controls.Add(this.btnAX);
			this.tabAlpabet.Controls.Add(this.btnAO);
			this.tabAlpabet.Controls.Add(this.btnAF);
			this.tabAlpabet.Controls.Add(this.btnAW);
			this.tabAlpabet.Controls.Add(this.btnAN);
			this.tabAlpabet.Controls.Add(this.btnAE);
			this.tabAlpabet.Controls.Add(this.btnAV);
			this.tabAlpabet.Controls.Add(this.btnAM);
			this.tabAlpabet.Controls.Add(this.btnAD);
			this.tabAlpabet.Controls.Add(this.btnAU);
			this.tabAlpabet.Controls.Add(this.btnAL);
			this.tabAlpabet.Controls.Add(this.btnAC);
			this.tabAlpabet.Controls.Add(this.btnAT);
			this.tabAlpabet.Controls.Add(this.btnAK);
			this.tabAlpabet.Controls.Add(this.btnAB);
			this.tabAlpabet.Controls.Add(this.btnAS);
			this.tabAlpabet.Controls.Add(this.btnAJ);
			this.tabAlpabet.Controls.Add(this.btnAA);
			this.tabAlpabet.Location = new System.Drawing.Point(4, 26);
			this.tabAlpabet.Name = "tabAlpabet";
			this.tabAlpabet.Size = new System.Drawing.Size(744, 218);
			this.tabAlpabet.Text = "a";
			// 
			// btnUp
			// 
			this.btnUp.BorderColor = System.Drawing.Color.Empty;
			this.btnUp.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnUp.DataIdent = "";
			this.btnUp.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnUp.DropDownMenu = null;
			this.btnUp.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnUp.Icon = ((System.Drawing.Image)(resources.GetObject("btnUp.Icon")));
			this.btnUp.IconDisabled = null;
			this.btnUp.ImageDisabled = null;
			this.btnUp.ImageEnabledOFF = null;
			this.btnUp.ImageEnabledON = null;
			this.btnUp.Location = new System.Drawing.Point(650, 130);
			this.btnUp.Name = "btnUp";
			this.btnUp.RefreshWindow = null;
			this.btnUp.Size = new System.Drawing.Size(40, 40);
			this.btnUp.StopChangeEvent = true;
			this.btnUp.TabIndex = 155;
			this.btnUp.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnUp.TextIdent = "";
			this.btnUp.TransparentBackground = false;
			this.btnUp.UnitNo = -1;
			this.btnUp.Click += new System.EventHandler(this.btnUp_Click);
			// 
			// btnRight
			// 
			this.btnRight.BorderColor = System.Drawing.Color.Empty;
			this.btnRight.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnRight.DataIdent = "";
			this.btnRight.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnRight.DropDownMenu = null;
			this.btnRight.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnRight.Icon = ((System.Drawing.Image)(resources.GetObject("btnRight.Icon")));
			this.btnRight.IconDisabled = null;
			this.btnRight.ImageDisabled = null;
			this.btnRight.ImageEnabledOFF = null;
			this.btnRight.ImageEnabledON = null;
			this.btnRight.Location = new System.Drawing.Point(690, 170);
			this.btnRight.Name = "btnRight";
			this.btnRight.RefreshWindow = null;
			this.btnRight.Size = new System.Drawing.Size(40, 40);
			this.btnRight.StopChangeEvent = true;
			this.btnRight.TabIndex = 154;
			this.btnRight.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnRight.TextIdent = "";
			this.btnRight.TransparentBackground = false;
			this.btnRight.UnitNo = -1;
			this.btnRight.Click += new System.EventHandler(this.btnRight_Click);
			// 
			// btnDown
			// 
			this.btnDown.BorderColor = System.Drawing.Color.Empty;
			this.btnDown.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnDown.DataIdent = "";
			this.btnDown.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnDown.DropDownMenu = null;
			this.btnDown.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnDown.Icon = ((System.Drawing.Image)(resources.GetObject("btnDown.Icon")));
			this.btnDown.IconDisabled = null;
			this.btnDown.ImageDisabled = null;
			this.btnDown.ImageEnabledOFF = null;
			this.btnDown.ImageEnabledON = null;
			this.btnDown.Location = new System.Drawing.Point(650, 170);
			this.btnDown.Name = "btnDown";
			this.btnDown.RefreshWindow = null;
			this.btnDown.Size = new System.Drawing.Size(40, 40);
			this.btnDown.StopChangeEvent = true;
			this.btnDown.TabIndex = 153;
			this.btnDown.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnDown.TextIdent = "";
			this.btnDown.TransparentBackground = false;
			this.btnDown.UnitNo = -1;
			this.btnDown.Click += new System.EventHandler(this.btnDown_Click);
			// 
			// btnLeft
			// 
			this.btnLeft.BorderColor = System.Drawing.Color.Empty;
			this.btnLeft.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnLeft.DataIdent = "";
			this.btnLeft.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnLeft.DropDownMenu = null;
			this.btnLeft.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnLeft.Icon = ((System.Drawing.Image)(resources.GetObject("btnLeft.Icon")));
			this.btnLeft.IconDisabled = null;
			this.btnLeft.ImageDisabled = null;
			this.btnLeft.ImageEnabledOFF = null;
			this.btnLeft.ImageEnabledON = null;
			this.btnLeft.Location = new System.Drawing.Point(610, 170);
			this.btnLeft.Name = "btnLeft";
			this.btnLeft.RefreshWindow = null;
			this.btnLeft.Size = new System.Drawing.Size(40, 40);
			this.btnLeft.StopChangeEvent = true;
			this.btnLeft.TabIndex = 152;
			this.btnLeft.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnLeft.TextIdent = "";
			this.btnLeft.TransparentBackground = false;
			this.btnLeft.UnitNo = -1;
			this.btnLeft.Click += new System.EventHandler(this.btnLeft_Click);
			// 
			// btnSpace
			// 
			this.btnSpace.BorderColor = System.Drawing.Color.Empty;
			this.btnSpace.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnSpace.DataIdent = "";
			this.btnSpace.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnSpace.DropDownMenu = null;
			this.btnSpace.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnSpace.Icon = null;
			this.btnSpace.IconDisabled = null;
			this.btnSpace.ImageDisabled = null;
			this.btnSpace.ImageEnabledOFF = null;
			this.btnSpace.ImageEnabledON = null;
			this.btnSpace.Location = new System.Drawing.Point(610, 90);
			this.btnSpace.Name = "btnSpace";
			this.btnSpace.RefreshWindow = null;
			this.btnSpace.Size = new System.Drawing.Size(80, 40);
			this.btnSpace.StopChangeEvent = true;
			this.btnSpace.TabIndex = 151;
			this.btnSpace.Text = "空白";
			this.btnSpace.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnSpace.TextIdent = "";
			this.btnSpace.TransparentBackground = false;
			this.btnSpace.UnitNo = -1;
			this.btnSpace.Click += new System.EventHandler(this.btnSpace_Click);
			// 
			// btnReturn
			// 
			this.btnReturn.BorderColor = System.Drawing.Color.Empty;
			this.btnReturn.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnReturn.DataIdent = "";
			this.btnReturn.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnReturn.DropDownMenu = null;
			this.btnReturn.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnReturn.Icon = null;
			this.btnReturn.IconDisabled = null;
			this.btnReturn.ImageDisabled = null;
			this.btnReturn.ImageEnabledOFF = null;
			this.btnReturn.ImageEnabledON = null;
			this.btnReturn.Location = new System.Drawing.Point(610, 50);
			this.btnReturn.Name = "btnReturn";
			this.btnReturn.RefreshWindow = null;
			this.btnReturn.Size = new System.Drawing.Size(80, 40);
			this.btnReturn.StopChangeEvent = true;
			this.btnReturn.TabIndex = 150;
			this.btnReturn.Text = "改行";
			this.btnReturn.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnReturn.TextIdent = "";
			this.btnReturn.TransparentBackground = false;
			this.btnReturn.UnitNo = -1;
			this.btnReturn.Click += new System.EventHandler(this.btnReturn_Click);
			// 
			// btnCLR
			// 
			this.btnCLR.BorderColor = System.Drawing.Color.Empty;
			this.btnCLR.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnCLR.DataIdent = "";
			this.btnCLR.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnCLR.DropDownMenu = null;
			this.btnCLR.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnCLR.Icon = null;
			this.btnCLR.IconDisabled = null;
			this.btnCLR.ImageDisabled = null;
			this.btnCLR.ImageEnabledOFF = null;
			this.btnCLR.ImageEnabledON = null;
			this.btnCLR.Location = new System.Drawing.Point(690, 10);
			this.btnCLR.Name = "btnCLR";
			this.btnCLR.RefreshWindow = null;
			this.btnCLR.Size = new System.Drawing.Size(40, 40);
			this.btnCLR.StopChangeEvent = true;
			this.btnCLR.TabIndex = 149;
			this.btnCLR.Text = "CLR";
			this.btnCLR.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnCLR.TextIdent = "";
			this.btnCLR.TransparentBackground = false;
			this.btnCLR.UnitNo = -1;
			this.btnCLR.Click += new System.EventHandler(this.btnCLR_Click);
			// 
			// btnDEL
			// 
			this.btnDEL.BorderColor = System.Drawing.Color.Empty;
			this.btnDEL.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnDEL.DataIdent = "";
			this.btnDEL.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnDEL.DropDownMenu = null;
			this.btnDEL.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnDEL.Icon = null;
			this.btnDEL.IconDisabled = null;
			this.btnDEL.ImageDisabled = null;
			this.btnDEL.ImageEnabledOFF = null;
			this.btnDEL.ImageEnabledON = null;
			this.btnDEL.Location = new System.Drawing.Point(650, 10);
			this.btnDEL.Name = "btnDEL";
			this.btnDEL.RefreshWindow = null;
			this.btnDEL.Size = new System.Drawing.Size(40, 40);
			this.btnDEL.StopChangeEvent = true;
			this.btnDEL.TabIndex = 148;
			this.btnDEL.Text = "DEL";
			this.btnDEL.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnDEL.TextIdent = "";
			this.btnDEL.TransparentBackground = false;
			this.btnDEL.UnitNo = -1;
			this.btnDEL.Click += new System.EventHandler(this.btnDEL_Click);
			// 
			// btnBS
			// 
			this.btnBS.BorderColor = System.Drawing.Color.Empty;
			this.btnBS.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnBS.DataIdent = "";
			this.btnBS.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnBS.DropDownMenu = null;
			this.btnBS.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnBS.Icon = null;
			this.btnBS.IconDisabled = null;
			this.btnBS.ImageDisabled = null;
			this.btnBS.ImageEnabledOFF = null;
			this.btnBS.ImageEnabledON = null;
			this.btnBS.Location = new System.Drawing.Point(610, 10);
			this.btnBS.Name = "btnBS";
			this.btnBS.RefreshWindow = null;
			this.btnBS.Size = new System.Drawing.Size(40, 40);
			this.btnBS.StopChangeEvent = true;
			this.btnBS.TabIndex = 147;
			this.btnBS.Text = "BS";
			this.btnBS.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnBS.TextIdent = "";
			this.btnBS.TransparentBackground = false;
			this.btnBS.UnitNo = -1;
			this.btnBS.Click += new System.EventHandler(this.btnBS_Click);
			// 
			// btnN9
			// 
			this.btnN9.BorderColor = System.Drawing.Color.Empty;
			this.btnN9.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnN9.DataIdent = "";
			this.btnN9.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnN9.DropDownMenu = null;
			this.btnN9.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnN9.Icon = null;
			this.btnN9.IconDisabled = null;
			this.btnN9.ImageDisabled = null;
			this.btnN9.ImageEnabledOFF = null;
			this.btnN9.ImageEnabledON = null;
			this.btnN9.Location = new System.Drawing.Point(490, 10);
			this.btnN9.Name = "btnN9";
			this.btnN9.RefreshWindow = null;
			this.btnN9.Size = new System.Drawing.Size(40, 40);
			this.btnN9.StopChangeEvent = true;
			this.btnN9.TabIndex = 146;
			this.btnN9.Text = "9";
			this.btnN9.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnN9.TextIdent = "";
			this.btnN9.TransparentBackground = false;
			this.btnN9.UnitNo = -1;
			// 
			// btnN8
			// 
			this.btnN8.BorderColor = System.Drawing.Color.Empty;
			this.btnN8.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnN8.DataIdent = "";
			this.btnN8.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnN8.DropDownMenu = null;
			this.btnN8.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnN8.Icon = null;
			this.btnN8.IconDisabled = null;
			this.btnN8.ImageDisabled = null;
			this.btnN8.ImageEnabledOFF = null;
			this.btnN8.ImageEnabledON = null;
			this.btnN8.Location = new System.Drawing.Point(450, 10);
			this.btnN8.Name = "btnN8";
			this.btnN8.RefreshWindow = null;
			this.btnN8.Size = new System.Drawing.Size(40, 40);
			this.btnN8.StopChangeEvent = true;
			this.btnN8.TabIndex = 145;
			this.btnN8.Text = "8";
			this.btnN8.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnN8.TextIdent = "";
			this.btnN8.TransparentBackground = false;
			this.btnN8.UnitNo = -1;
			// 
			// btnNDiv
			// 
			this.btnNDiv.BorderColor = System.Drawing.Color.Empty;
			this.btnNDiv.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnNDiv.DataIdent = "";
			this.btnNDiv.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnNDiv.DropDownMenu = null;
			this.btnNDiv.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnNDiv.Icon = null;
			this.btnNDiv.IconDisabled = null;
			this.btnNDiv.ImageDisabled = null;
			this.btnNDiv.ImageEnabledOFF = null;
			this.btnNDiv.ImageEnabledON = null;
			this.btnNDiv.Location = new System.Drawing.Point(530, 10);
			this.btnNDiv.Name = "btnNDiv";
			this.btnNDiv.RefreshWindow = null;
			this.btnNDiv.Size = new System.Drawing.Size(40, 40);
			this.btnNDiv.StopChangeEvent = true;
			this.btnNDiv.TabIndex = 144;
			this.btnNDiv.Text = "/";
			this.btnNDiv.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnNDiv.TextIdent = "";
			this.btnNDiv.TransparentBackground = false;
			this.btnNDiv.UnitNo = -1;
			// 
			// btnN0
			// 
			this.btnN0.BorderColor = System.Drawing.Color.Empty;
			this.btnN0.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnN0.DataIdent = "";
			this.btnN0.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnN0.DropDownMenu = null;
			this.btnN0.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnN0.Icon = null;
			this.btnN0.IconDisabled = null;
			this.btnN0.ImageDisabled = null;
			this.btnN0.ImageEnabledOFF = null;
			this.btnN0.ImageEnabledON = null;
			this.btnN0.Location = new System.Drawing.Point(410, 130);
			this.btnN0.Name = "btnN0";
			this.btnN0.RefreshWindow = null;
			this.btnN0.Size = new System.Drawing.Size(40, 40);
			this.btnN0.StopChangeEvent = true;
			this.btnN0.TabIndex = 143;
			this.btnN0.Text = "0";
			this.btnN0.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnN0.TextIdent = "";
			this.btnN0.TransparentBackground = false;
			this.btnN0.UnitNo = -1;
			// 
			// btnN1
			// 
			this.btnN1.BorderColor = System.Drawing.Color.Empty;
			this.btnN1.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnN1.DataIdent = "";
			this.btnN1.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnN1.DropDownMenu = null;
			this.btnN1.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnN1.Icon = null;
			this.btnN1.IconDisabled = null;
			this.btnN1.ImageDisabled = null;
			this.btnN1.ImageEnabledOFF = null;
			this.btnN1.ImageEnabledON = null;
			this.btnN1.Location = new System.Drawing.Point(410, 90);
			this.btnN1.Name = "btnN1";
			this.btnN1.RefreshWindow = null;
			this.btnN1.Size = new System.Drawing.Size(40, 40);
			this.btnN1.StopChangeEvent = true;
			this.btnN1.TabIndex = 142;
			this.btnN1.Text = "1";
			this.btnN1.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnN1.TextIdent = "";
			this.btnN1.TransparentBackground = false;
			this.btnN1.UnitNo = -1;
			// 
			// btnN4
			// 
			this.btnN4.BorderColor = System.Drawing.Color.Empty;
			this.btnN4.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnN4.DataIdent = "";
			this.btnN4.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnN4.DropDownMenu = null;
			this.btnN4.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnN4.Icon = null;
			this.btnN4.IconDisabled = null;
			this.btnN4.ImageDisabled = null;
			this.btnN4.ImageEnabledOFF = null;
			this.btnN4.ImageEnabledON = null;
			this.btnN4.Location = new System.Drawing.Point(410, 50);
			this.btnN4.Name = "btnN4";
			this.btnN4.RefreshWindow = null;
			this.btnN4.Size = new System.Drawing.Size(40, 40);
			this.btnN4.StopChangeEvent = true;
			this.btnN4.TabIndex = 141;
			this.btnN4.Text = "4";
			this.btnN4.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnN4.TextIdent = "";
			this.btnN4.TransparentBackground = false;
			this.btnN4.UnitNo = -1;
			// 
			// btnN7
			// 
			this.btnN7.BorderColor = System.Drawing.Color.Empty;
			this.btnN7.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnN7.DataIdent = "";
			this.btnN7.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnN7.DropDownMenu = null;
			this.btnN7.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnN7.Icon = null;
			this.btnN7.IconDisabled = null;
			this.btnN7.ImageDisabled = null;
			this.btnN7.ImageEnabledOFF = null;
			this.btnN7.ImageEnabledON = null;
			this.btnN7.Location = new System.Drawing.Point(410, 10);
			this.btnN7.Name = "btnN7";
			this.btnN7.RefreshWindow = null;
			this.btnN7.Size = new System.Drawing.Size(40, 40);
			this.btnN7.StopChangeEvent = true;
			this.btnN7.TabIndex = 140;
			this.btnN7.Text = "7";
			this.btnN7.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnN7.TextIdent = "";
			this.btnN7.TransparentBackground = false;
			this.btnN7.UnitNo = -1;
			// 
			// btnN2
			// 
			this.btnN2.BorderColor = System.Drawing.Color.Empty;
			this.btnN2.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnN2.DataIdent = "";
			this.btnN2.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnN2.DropDownMenu = null;
			this.btnN2.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnN2.Icon = null;
			this.btnN2.IconDisabled = null;
			this.btnN2.ImageDisabled = null;
			this.btnN2.ImageEnabledOFF = null;
			this.btnN2.ImageEnabledON = null;
			this.btnN2.Location = new System.Drawing.Point(450, 90);
			this.btnN2.Name = "btnN2";
			this.btnN2.RefreshWindow = null;
			this.btnN2.Size = new System.Drawing.Size(40, 40);
			this.btnN2.StopChangeEvent = true;
			this.btnN2.TabIndex = 139;
			this.btnN2.Text = "2";
			this.btnN2.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnN2.TextIdent = "";
			this.btnN2.TransparentBackground = false;
			this.btnN2.UnitNo = -1;
			// 
			// btnN5
			// 
			this.btnN5.BorderColor = System.Drawing.Color.Empty;
			this.btnN5.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnN5.DataIdent = "";
			this.btnN5.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnN5.DropDownMenu = null;
			this.btnN5.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnN5.Icon = null;
			this.btnN5.IconDisabled = null;
			this.btnN5.ImageDisabled = null;
			this.btnN5.ImageEnabledOFF = null;
			this.btnN5.ImageEnabledON = null;
			this.btnN5.Location = new System.Drawing.Point(450, 50);
			this.btnN5.Name = "btnN5";
			this.btnN5.RefreshWindow = null;
			this.btnN5.Size = new System.Drawing.Size(40, 40);
			this.btnN5.StopChangeEvent = true;
			this.btnN5.TabIndex = 138;
			this.btnN5.Text = "5";
			this.btnN5.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnN5.TextIdent = "";
			this.btnN5.TransparentBackground = false;
			this.btnN5.UnitNo = -1;
			// 
			// btnNPlus
			// 
			this.btnNPlus.BorderColor = System.Drawing.Color.Empty;
			this.btnNPlus.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnNPlus.DataIdent = "";
			this.btnNPlus.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnNPlus.DropDownMenu = null;
			this.btnNPlus.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnNPlus.Icon = null;
			this.btnNPlus.IconDisabled = null;
			this.btnNPlus.ImageDisabled = null;
			this.btnNPlus.ImageEnabledOFF = null;
			this.btnNPlus.ImageEnabledON = null;
			this.btnNPlus.Location = new System.Drawing.Point(530, 130);
			this.btnNPlus.Name = "btnNPlus";
			this.btnNPlus.RefreshWindow = null;
			this.btnNPlus.Size = new System.Drawing.Size(40, 40);
			this.btnNPlus.StopChangeEvent = true;
			this.btnNPlus.TabIndex = 137;
			this.btnNPlus.Text = "+";
			this.btnNPlus.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnNPlus.TextIdent = "";
			this.btnNPlus.TransparentBackground = false;
			this.btnNPlus.UnitNo = -1;
			// 
			// btnNCamma
			// 
			this.btnNCamma.BorderColor = System.Drawing.Color.Empty;
			this.btnNCamma.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnNCamma.DataIdent = "";
			this.btnNCamma.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnNCamma.DropDownMenu = null;
			this.btnNCamma.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnNCamma.Icon = null;
			this.btnNCamma.IconDisabled = null;
			this.btnNCamma.ImageDisabled = null;
			this.btnNCamma.ImageEnabledOFF = null;
			this.btnNCamma.ImageEnabledON = null;
			this.btnNCamma.Location = new System.Drawing.Point(490, 130);
			this.btnNCamma.Name = "btnNCamma";
			this.btnNCamma.RefreshWindow = null;
			this.btnNCamma.Size = new System.Drawing.Size(40, 40);
			this.btnNCamma.StopChangeEvent = true;
			this.btnNCamma.TabIndex = 136;
			this.btnNCamma.Text = ",";
			this.btnNCamma.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnNCamma.TextIdent = "";
			this.btnNCamma.TransparentBackground = false;
			this.btnNCamma.UnitNo = -1;
			// 
			// btnNDot
			// 
			this.btnNDot.BorderColor = System.Drawing.Color.Empty;
			this.btnNDot.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnNDot.DataIdent = "";
			this.btnNDot.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnNDot.DropDownMenu = null;
			this.btnNDot.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnNDot.Icon = null;
			this.btnNDot.IconDisabled = null;
			this.btnNDot.ImageDisabled = null;
			this.btnNDot.ImageEnabledOFF = null;
			this.btnNDot.ImageEnabledON = null;
			this.btnNDot.Location = new System.Drawing.Point(450, 130);
			this.btnNDot.Name = "btnNDot";
			this.btnNDot.RefreshWindow = null;
			this.btnNDot.Size = new System.Drawing.Size(40, 40);
			this.btnNDot.StopChangeEvent = true;
			this.btnNDot.TabIndex = 135;
			this.btnNDot.Text = ".";
			this.btnNDot.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnNDot.TextIdent = "";
			this.btnNDot.TransparentBackground = false;
			this.btnNDot.UnitNo = -1;
			// 
			// btnNTimes
			// 
			this.btnNTimes.BorderColor = System.Drawing.Color.Empty;
			this.btnNTimes.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnNTimes.DataIdent = "";
			this.btnNTimes.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnNTimes.DropDownMenu = null;
			this.btnNTimes.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnNTimes.Icon = null;
			this.btnNTimes.IconDisabled = null;
			this.btnNTimes.ImageDisabled = null;
			this.btnNTimes.ImageEnabledOFF = null;
			this.btnNTimes.ImageEnabledON = null;
			this.btnNTimes.Location = new System.Drawing.Point(530, 50);
			this.btnNTimes.Name = "btnNTimes";
			this.btnNTimes.RefreshWindow = null;
			this.btnNTimes.Size = new System.Drawing.Size(40, 40);
			this.btnNTimes.StopChangeEvent = true;
			this.btnNTimes.TabIndex = 134;
			this.btnNTimes.Text = "*";
			this.btnNTimes.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnNTimes.TextIdent = "";
			this.btnNTimes.TransparentBackground = false;
			this.btnNTimes.UnitNo = -1;
			// 
			// btnN6
			// 
			this.btnN6.BorderColor = System.Drawing.Color.Empty;
			this.btnN6.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnN6.DataIdent = "";
			this.btnN6.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnN6.DropDownMenu = null;
			this.btnN6.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnN6.Icon = null;
			this.btnN6.IconDisabled = null;
			this.btnN6.ImageDisabled = null;
			this.btnN6.ImageEnabledOFF = null;
			this.btnN6.ImageEnabledON = null;
			this.btnN6.Location = new System.Drawing.Point(490, 50);
			this.btnN6.Name = "btnN6";
			this.btnN6.RefreshWindow = null;
			this.btnN6.Size = new System.Drawing.Size(40, 40);
			this.btnN6.StopChangeEvent = true;
			this.btnN6.TabIndex = 133;
			this.btnN6.Text = "6";
			this.btnN6.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnN6.TextIdent = "";
			this.btnN6.TransparentBackground = false;
			this.btnN6.UnitNo = -1;
			// 
			// btnNMinus
			// 
			this.btnNMinus.BorderColor = System.Drawing.Color.Empty;
			this.btnNMinus.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnNMinus.DataIdent = "";
			this.btnNMinus.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnNMinus.DropDownMenu = null;
			this.btnNMinus.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnNMinus.Icon = null;
			this.btnNMinus.IconDisabled = null;
			this.btnNMinus.ImageDisabled = null;
			this.btnNMinus.ImageEnabledOFF = null;
			this.btnNMinus.ImageEnabledON = null;
			this.btnNMinus.Location = new System.Drawing.Point(530, 90);
			this.btnNMinus.Name = "btnNMinus";
			this.btnNMinus.RefreshWindow = null;
			this.btnNMinus.Size = new System.Drawing.Size(40, 40);
			this.btnNMinus.StopChangeEvent = true;
			this.btnNMinus.TabIndex = 132;
			this.btnNMinus.Text = "-";
			this.btnNMinus.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnNMinus.TextIdent = "";
			this.btnNMinus.TransparentBackground = false;
			this.btnNMinus.UnitNo = -1;
			// 
			// btnN3
			// 
			this.btnN3.BorderColor = System.Drawing.Color.Empty;
			this.btnN3.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnN3.DataIdent = "";
			this.btnN3.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnN3.DropDownMenu = null;
			this.btnN3.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnN3.Icon = null;
			this.btnN3.IconDisabled = null;
			this.btnN3.ImageDisabled = null;
			this.btnN3.ImageEnabledOFF = null;
			this.btnN3.ImageEnabledON = null;
			this.btnN3.Location = new System.Drawing.Point(490, 90);
			this.btnN3.Name = "btnN3";
			this.btnN3.RefreshWindow = null;
			this.btnN3.Size = new System.Drawing.Size(40, 40);
			this.btnN3.StopChangeEvent = true;
			this.btnN3.TabIndex = 131;
			this.btnN3.Text = "3";
			this.btnN3.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnN3.TextIdent = "";
			this.btnN3.TransparentBackground = false;
			this.btnN3.UnitNo = -1;
			// 
			// btnATrans
			// 
			this.btnATrans.BorderColor = System.Drawing.Color.Empty;
			this.btnATrans.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnATrans.DataIdent = "";
			this.btnATrans.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnATrans.DropDownMenu = null;
			this.btnATrans.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnATrans.Icon = null;
			this.btnATrans.IconDisabled = null;
			this.btnATrans.ImageDisabled = null;
			this.btnATrans.ImageEnabledOFF = null;
			this.btnATrans.ImageEnabledON = null;
			this.btnATrans.Location = new System.Drawing.Point(490, 170);
			this.btnATrans.Name = "btnATrans";
			this.btnATrans.RefreshWindow = null;
			this.btnATrans.Size = new System.Drawing.Size(80, 40);
			this.btnATrans.StopChangeEvent = true;
			this.btnATrans.TabIndex = 130;
			this.btnATrans.Text = "A/a";
			this.btnATrans.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnATrans.TextIdent = "";
			this.btnATrans.TransparentBackground = false;
			this.btnATrans.UnitNo = -1;
			this.btnATrans.Click += new System.EventHandler(this.btnATrans_Click);
			// 
			// btnAR
			// 
			this.btnAR.BorderColor = System.Drawing.Color.Empty;
			this.btnAR.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnAR.DataIdent = "";
			this.btnAR.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnAR.DropDownMenu = null;
			this.btnAR.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnAR.Icon = null;
			this.btnAR.IconDisabled = null;
			this.btnAR.ImageDisabled = null;
			this.btnAR.ImageEnabledOFF = null;
			this.btnAR.ImageEnabledON = null;
			this.btnAR.Location = new System.Drawing.Point(330, 50);
			this.btnAR.Name = "btnAR";
			this.btnAR.RefreshWindow = null;
			this.btnAR.Size = new System.Drawing.Size(40, 40);
			this.btnAR.StopChangeEvent = true;
			this.btnAR.TabIndex = 129;
			this.btnAR.Text = "r";
			this.btnAR.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnAR.TextIdent = "";
			this.btnAR.TransparentBackground = false;
			this.btnAR.UnitNo = -1;
			// 
			// btnAI
			// 
			this.btnAI.BorderColor = System.Drawing.Color.Empty;
			this.btnAI.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnAI.DataIdent = "";
			this.btnAI.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnAI.DropDownMenu = null;
			this.btnAI.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnAI.Icon = null;
			this.btnAI.IconDisabled = null;
			this.btnAI.ImageDisabled = null;
			this.btnAI.ImageEnabledOFF = null;
			this.btnAI.ImageEnabledON = null;
			this.btnAI.Location = new System.Drawing.Point(330, 10);
			this.btnAI.Name = "btnAI";
			this.btnAI.RefreshWindow = null;
			this.btnAI.Size = new System.Drawing.Size(40, 40);
			this.btnAI.StopChangeEvent = true;
			this.btnAI.TabIndex = 128;
			this.btnAI.Text = "i";
			this.btnAI.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnAI.TextIdent = "";
			this.btnAI.TransparentBackground = false;
			this.btnAI.UnitNo = -1;
			// 
			// btnAZ
			// 
			this.btnAZ.BorderColor = System.Drawing.Color.Empty;
			this.btnAZ.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnAZ.DataIdent = "";
			this.btnAZ.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnAZ.DropDownMenu = null;
			this.btnAZ.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnAZ.Icon = null;
			this.btnAZ.IconDisabled = null;
			this.btnAZ.ImageDisabled = null;
			this.btnAZ.ImageEnabledOFF = null;
			this.btnAZ.ImageEnabledON = null;
			this.btnAZ.Location = new System.Drawing.Point(290, 90);
			this.btnAZ.Name = "btnAZ";
			this.btnAZ.RefreshWindow = null;
			this.btnAZ.Size = new System.Drawing.Size(40, 40);
			this.btnAZ.StopChangeEvent = true;
			this.btnAZ.TabIndex = 127;
			this.btnAZ.Text = "z";
			this.btnAZ.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnAZ.TextIdent = "";
			this.btnAZ.TransparentBackground = false;
			this.btnAZ.UnitNo = -1;
			// 
			// btnAQ
			// 
			this.btnAQ.BorderColor = System.Drawing.Color.Empty;
			this.btnAQ.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnAQ.DataIdent = "";
			this.btnAQ.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnAQ.DropDownMenu = null;
			this.btnAQ.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnAQ.Icon = null;
			this.btnAQ.IconDisabled = null;
			this.btnAQ.ImageDisabled = null;
			this.btnAQ.ImageEnabledOFF = null;
			this.btnAQ.ImageEnabledON = null;
			this.btnAQ.Location = new System.Drawing.Point(290, 50);
			this.btnAQ.Name = "btnAQ";
			this.btnAQ.RefreshWindow = null;
			this.btnAQ.Size = new System.Drawing.Size(40, 40);
			this.btnAQ.StopChangeEvent = true;
			this.btnAQ.TabIndex = 126;
			this.btnAQ.Text = "q";
			this.btnAQ.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnAQ.TextIdent = "";
			this.btnAQ.TransparentBackground = false;
			this.btnAQ.UnitNo = -1;
			// 
			// btnAH
			// 
			this.btnAH.BorderColor = System.Drawing.Color.Empty;
			this.btnAH.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnAH.DataIdent = "";
			this.btnAH.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnAH.DropDownMenu = null;
			this.btnAH.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnAH.Icon = null;
			this.btnAH.IconDisabled = null;
			this.btnAH.ImageDisabled = null;
			this.btnAH.ImageEnabledOFF = null;
			this.btnAH.ImageEnabledON = null;
			this.btnAH.Location = new System.Drawing.Point(290, 10);
			this.btnAH.Name = "btnAH";
			this.btnAH.RefreshWindow = null;
			this.btnAH.Size = new System.Drawing.Size(40, 40);
			this.btnAH.StopChangeEvent = true;
			this.btnAH.TabIndex = 125;
			this.btnAH.Text = "h";
			this.btnAH.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnAH.TextIdent = "";
			this.btnAH.TransparentBackground = false;
			this.btnAH.UnitNo = -1;
			// 
			// btnAY
			// 
			this.btnAY.BorderColor = System.Drawing.Color.Empty;
			this.btnAY.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnAY.DataIdent = "";
			this.btnAY.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnAY.DropDownMenu = null;
			this.btnAY.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnAY.Icon = null;
			this.btnAY.IconDisabled = null;
			this.btnAY.ImageDisabled = null;
			this.btnAY.ImageEnabledOFF = null;
			this.btnAY.ImageEnabledON = null;
			this.btnAY.Location = new System.Drawing.Point(250, 90);
			this.btnAY.Name = "btnAY";
			this.btnAY.RefreshWindow = null;
			this.btnAY.Size = new System.Drawing.Size(40, 40);
			this.btnAY.StopChangeEvent = true;
			this.btnAY.TabIndex = 124;
			this.btnAY.Text = "y";
			this.btnAY.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnAY.TextIdent = "";
			this.btnAY.TransparentBackground = false;
			this.btnAY.UnitNo = -1;
			// 
			// btnAP
			// 
			this.btnAP.BorderColor = System.Drawing.Color.Empty;
			this.btnAP.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnAP.DataIdent = "";
			this.btnAP.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnAP.DropDownMenu = null;
			this.btnAP.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnAP.Icon = null;
			this.btnAP.IconDisabled = null;
			this.btnAP.ImageDisabled = null;
			this.btnAP.ImageEnabledOFF = null;
			this.btnAP.ImageEnabledON = null;
			this.btnAP.Location = new System.Drawing.Point(250, 50);
			this.btnAP.Name = "btnAP";
			this.btnAP.RefreshWindow = null;
			this.btnAP.Size = new System.Drawing.Size(40, 40);
			this.btnAP.StopChangeEvent = true;
			this.btnAP.TabIndex = 123;
			this.btnAP.Text = "p";
			this.btnAP.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnAP.TextIdent = "";
			this.btnAP.TransparentBackground = false;
			this.btnAP.UnitNo = -1;
			// 
			// btnAG
			// 
			this.btnAG.BorderColor = System.Drawing.Color.Empty;
			this.btnAG.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnAG.DataIdent = "";
			this.btnAG.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnAG.DropDownMenu = null;
			this.btnAG.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnAG.Icon = null;
			this.btnAG.IconDisabled = null;
			this.btnAG.ImageDisabled = null;
			this.btnAG.ImageEnabledOFF = null;
			this.btnAG.ImageEnabledON = null;
			this.btnAG.Location = new System.Drawing.Point(250, 10);
			this.btnAG.Name = "btnAG";
			this.btnAG.RefreshWindow = null;
			this.btnAG.Size = new System.Drawing.Size(40, 40);
			this.btnAG.StopChangeEvent = true;
			this.btnAG.TabIndex = 122;
			this.btnAG.Text = "g";
			this.btnAG.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnAG.TextIdent = "";
			this.btnAG.TransparentBackground = false;
			this.btnAG.UnitNo = -1;
			// 
			// btnAX
			// 
			this.btnAX.BorderColor = System.Drawing.Color.Empty;
			this.btnAX.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnAX.DataIdent = "";
			this.btnAX.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnAX.DropDownMenu = null;
			this.btnAX.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnAX.Icon = null;
			this.btnAX.IconDisabled = null;
			this.btnAX.ImageDisabled = null;
			this.btnAX.ImageEnabledOFF = null;
			this.btnAX.ImageEnabledON = null;
			this.btnAX.Location = new System.Drawing.Point(210, 90);
			this.btnAX.Name = "btnAX";
			this.btnAX.RefreshWindow = null;
			this.btnAX.Size = new System.Drawing.Size(40, 40);
			this.btnAX.StopChangeEvent = true;
			this.btnAX.TabIndex = 121;
			this.btnAX.Text = "x";
			this.btnAX.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnAX.TextIdent = "";
			this.btnAX.TransparentBackground = false;
			this.btnAX.UnitNo = -1;
			// 
			// btnAO
			// 
			this.btnAO.BorderColor = System.Drawing.Color.Empty;
			this.btnAO.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnAO.DataIdent = "";
			this.btnAO.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnAO.DropDownMenu = null;
			this.btnAO.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnAO.Icon = null;
			this.btnAO.IconDisabled = null;
			this.btnAO.ImageDisabled = null;
			this.btnAO.ImageEnabledOFF = null;
			this.btnAO.ImageEnabledON = null;
			this.btnAO.Location = new System.Drawing.Point(210, 50);
			this.btnAO.Name = "btnAO";
			this.btnAO.RefreshWindow = null;
			this.btnAO.Size = new System.Drawing.Size(40, 40);
			this.btnAO.StopChangeEvent = true;
			this.btnAO.TabIndex = 120;
			this.btnAO.Text = "o";
			this.btnAO.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnAO.TextIdent = "";
			this.btnAO.TransparentBackground = false;
			this.btnAO.UnitNo = -1;
			// 
			// btnAF
			// 
			this.btnAF.BorderColor = System.Drawing.Color.Empty;
			this.btnAF.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnAF.DataIdent = "";
			this.btnAF.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnAF.DropDownMenu = null;
			this.btnAF.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnAF.Icon = null;
			this.btnAF.IconDisabled = null;
			this.btnAF.ImageDisabled = null;
			this.btnAF.ImageEnabledOFF = null;
			this.btnAF.ImageEnabledON = null;
			this.btnAF.Location = new System.Drawing.Point(210, 10);
			this.btnAF.Name = "btnAF";
			this.btnAF.RefreshWindow = null;
			this.btnAF.Size = new System.Drawing.Size(40, 40);
			this.btnAF.StopChangeEvent = true;
			this.btnAF.TabIndex = 119;
			this.btnAF.Text = "f";
			this.btnAF.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnAF.TextIdent = "";
			this.btnAF.TransparentBackground = false;
			this.btnAF.UnitNo = -1;
			// 
			// btnAW
			// 
			this.btnAW.BorderColor = System.Drawing.Color.Empty;
			this.btnAW.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnAW.DataIdent = "";
			this.btnAW.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnAW.DropDownMenu = null;
			this.btnAW.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnAW.Icon = null;
			this.btnAW.IconDisabled = null;
			this.btnAW.ImageDisabled = null;
			this.btnAW.ImageEnabledOFF = null;
			this.btnAW.ImageEnabledON = null;
			this.btnAW.Location = new System.Drawing.Point(170, 90);
			this.btnAW.Name = "btnAW";
			this.btnAW.RefreshWindow = null;
			this.btnAW.Size = new System.Drawing.Size(40, 40);
			this.btnAW.StopChangeEvent = true;
			this.btnAW.TabIndex = 118;
			this.btnAW.Text = "w";
			this.btnAW.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnAW.TextIdent = "";
			this.btnAW.TransparentBackground = false;
			this.btnAW.UnitNo = -1;
			// 
			// btnAN
			// 
			this.btnAN.BorderColor = System.Drawing.Color.Empty;
			this.btnAN.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnAN.DataIdent = "";
			this.btnAN.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnAN.DropDownMenu = null;
			this.btnAN.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnAN.Icon = null;
			this.btnAN.IconDisabled = null;
			this.btnAN.ImageDisabled = null;
			this.btnAN.ImageEnabledOFF = null;
			this.btnAN.ImageEnabledON = null;
			this.btnAN.Location = new System.Drawing.Point(170, 50);
			this.btnAN.Name = "btnAN";
			this.btnAN.RefreshWindow = null;
			this.btnAN.Size = new System.Drawing.Size(40, 40);
			this.btnAN.StopChangeEvent = true;
			this.btnAN.TabIndex = 117;
			this.btnAN.Text = "n";
			this.btnAN.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnAN.TextIdent = "";
			this.btnAN.TransparentBackground = false;
			this.btnAN.UnitNo = -1;
			// 
			// btnAE
			// 
			this.btnAE.BorderColor = System.Drawing.Color.Empty;
			this.btnAE.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnAE.DataIdent = "";
			this.btnAE.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnAE.DropDownMenu = null;
			this.btnAE.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnAE.Icon = null;
			this.btnAE.IconDisabled = null;
			this.btnAE.ImageDisabled = null;
			this.btnAE.ImageEnabledOFF = null;
			this.btnAE.ImageEnabledON = null;
			this.btnAE.Location = new System.Drawing.Point(170, 10);
			this.btnAE.Name = "btnAE";
			this.btnAE.RefreshWindow = null;
			this.btnAE.Size = new System.Drawing.Size(40, 40);
			this.btnAE.StopChangeEvent = true;
			this.btnAE.TabIndex = 116;
			this.btnAE.Text = "e";
			this.btnAE.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnAE.TextIdent = "";
			this.btnAE.TransparentBackground = false;
			this.btnAE.UnitNo = -1;
			// 
			// btnAV
			// 
			this.btnAV.BorderColor = System.Drawing.Color.Empty;
			this.btnAV.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnAV.DataIdent = "";
			this.btnAV.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnAV.DropDownMenu = null;
			this.btnAV.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnAV.Icon = null;
			this.btnAV.IconDisabled = null;
			this.btnAV.ImageDisabled = null;
			this.btnAV.ImageEnabledOFF = null;
			this.btnAV.ImageEnabledON = null;
			this.btnAV.Location = new System.Drawing.Point(130, 90);
			this.btnAV.Name = "btnAV";
			this.btnAV.RefreshWindow = null;
			this.btnAV.Size = new System.Drawing.Size(40, 40);
			this.btnAV.StopChangeEvent = true;
			this.btnAV.TabIndex = 114;
			this.btnAV.Text = "v";
			this.btnAV.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnAV.TextIdent = "";
			this.btnAV.TransparentBackground = false;
			this.btnAV.UnitNo = -1;
			// 
			// btnAM
			// 
			this.btnAM.BorderColor = System.Drawing.Color.Empty;
			this.btnAM.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnAM.DataIdent = "";
			this.btnAM.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnAM.DropDownMenu = null;
			this.btnAM.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnAM.Icon = null;
			this.btnAM.IconDisabled = null;
			this.btnAM.ImageDisabled = null;
			this.btnAM.ImageEnabledOFF = null;
			this.btnAM.ImageEnabledON = null;
			this.btnAM.Location = new System.Drawing.Point(130, 50);
			this.btnAM.Name = "btnAM";
			this.btnAM.RefreshWindow = null;
			this.btnAM.Size = new System.Drawing.Size(40, 40);
			this.btnAM.StopChangeEvent = true;
			this.btnAM.TabIndex = 113;
			this.btnAM.Text = "m";
			this.btnAM.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnAM.TextIdent = "";
			this.btnAM.TransparentBackground = false;
			this.btnAM.UnitNo = -1;
			// 
			// btnAD
			// 
			this.btnAD.BorderColor = System.Drawing.Color.Empty;
			this.btnAD.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnAD.DataIdent = "";
			this.btnAD.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnAD.DropDownMenu = null;
			this.btnAD.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnAD.Icon = null;
			this.btnAD.IconDisabled = null;
			this.btnAD.ImageDisabled = null;
			this.btnAD.ImageEnabledOFF = null;
			this.btnAD.ImageEnabledON = null;
			this.btnAD.Location = new System.Drawing.Point(130, 10);
			this.btnAD.Name = "btnAD";
			this.btnAD.RefreshWindow = null;
			this.btnAD.Size = new System.Drawing.Size(40, 40);
			this.btnAD.StopChangeEvent = true;
			this.btnAD.TabIndex = 112;
			this.btnAD.Text = "d";
			this.btnAD.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnAD.TextIdent = "";
			this.btnAD.TransparentBackground = false;
			this.btnAD.UnitNo = -1;
			// 
			// btnAU
			// 
			this.btnAU.BorderColor = System.Drawing.Color.Empty;
			this.btnAU.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnAU.DataIdent = "";
			this.btnAU.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnAU.DropDownMenu = null;
			this.btnAU.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnAU.Icon = null;
			this.btnAU.IconDisabled = null;
			this.btnAU.ImageDisabled = null;
			this.btnAU.ImageEnabledOFF = null;
			this.btnAU.ImageEnabledON = null;
			this.btnAU.Location = new System.Drawing.Point(90, 90);
			this.btnAU.Name = "btnAU";
			this.btnAU.RefreshWindow = null;
			this.btnAU.Size = new System.Drawing.Size(40, 40);
			this.btnAU.StopChangeEvent = true;
			this.btnAU.TabIndex = 110;
			this.btnAU.Text = "u";
			this.btnAU.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnAU.TextIdent = "";
			this.btnAU.TransparentBackground = false;
			this.btnAU.UnitNo = -1;
			// 
			// btnAL
			// 
			this.btnAL.BorderColor = System.Drawing.Color.Empty;
			this.btnAL.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnAL.DataIdent = "";
			this.btnAL.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnAL.DropDownMenu = null;
			this.btnAL.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnAL.Icon = null;
			this.btnAL.IconDisabled = null;
			this.btnAL.ImageDisabled = null;
			this.btnAL.ImageEnabledOFF = null;
			this.btnAL.ImageEnabledON = null;
			this.btnAL.Location = new System.Drawing.Point(90, 50);
			this.btnAL.Name = "btnAL";
			this.btnAL.RefreshWindow = null;
			this.btnAL.Size = new System.Drawing.Size(40, 40);
			this.btnAL.StopChangeEvent = true;
			this.btnAL.TabIndex = 109;
			this.btnAL.Text = "l";
			this.btnAL.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnAL.TextIdent = "";
			this.btnAL.TransparentBackground = false;
			this.btnAL.UnitNo = -1;
			// 
			// btnAC
			// 
			this.btnAC.BorderColor = System.Drawing.Color.Empty;
			this.btnAC.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnAC.DataIdent = "";
			this.btnAC.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnAC.DropDownMenu = null;
			this.btnAC.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnAC.Icon = null;
			this.btnAC.IconDisabled = null;
			this.btnAC.ImageDisabled = null;
			this.btnAC.ImageEnabledOFF = null;
			this.btnAC.ImageEnabledON = null;
			this.btnAC.Location = new System.Drawing.Point(90, 10);
			this.btnAC.Name = "btnAC";
			this.btnAC.RefreshWindow = null;
			this.btnAC.Size = new System.Drawing.Size(40, 40);
			this.btnAC.StopChangeEvent = true;
			this.btnAC.TabIndex = 108;
			this.btnAC.Text = "c";
			this.btnAC.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnAC.TextIdent = "";
			this.btnAC.TransparentBackground = false;
			this.btnAC.UnitNo = -1;
			// 
			// btnAT
			// 
			this.btnAT.BorderColor = System.Drawing.Color.Empty;
			this.btnAT.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnAT.DataIdent = "";
			this.btnAT.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnAT.DropDownMenu = null;
			this.btnAT.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnAT.Icon = null;
			this.btnAT.IconDisabled = null;
			this.btnAT.ImageDisabled = null;
			this.btnAT.ImageEnabledOFF = null;
			this.btnAT.ImageEnabledON = null;
			this.btnAT.Location = new System.Drawing.Point(50, 90);
			this.btnAT.Name = "btnAT";
			this.btnAT.RefreshWindow = null;
			this.btnAT.Size = new System.Drawing.Size(40, 40);
			this.btnAT.StopChangeEvent = true;
			this.btnAT.TabIndex = 106;
			this.btnAT.Text = "t";
			this.btnAT.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnAT.TextIdent = "";
			this.btnAT.TransparentBackground = false;
			this.btnAT.UnitNo = -1;
			// 
			// btnAK
			// 
			this.btnAK.BorderColor = System.Drawing.Color.Empty;
			this.btnAK.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnAK.DataIdent = "";
			this.btnAK.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnAK.DropDownMenu = null;
			this.btnAK.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnAK.Icon = null;
			this.btnAK.IconDisabled = null;
			this.btnAK.ImageDisabled = null;
			this.btnAK.ImageEnabledOFF = null;
			this.btnAK.ImageEnabledON = null;
			this.btnAK.Location = new System.Drawing.Point(50, 50);
			this.btnAK.Name = "btnAK";
			this.btnAK.RefreshWindow = null;
			this.btnAK.Size = new System.Drawing.Size(40, 40);
			this.btnAK.StopChangeEvent = true;
			this.btnAK.TabIndex = 105;
			this.btnAK.Text = "k";
			this.btnAK.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnAK.TextIdent = "";
			this.btnAK.TransparentBackground = false;
			this.btnAK.UnitNo = -1;
			// 
			// btnAB
			// 
			this.btnAB.BorderColor = System.Drawing.Color.Empty;
			this.btnAB.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnAB.DataIdent = "";
			this.btnAB.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnAB.DropDownMenu = null;
			this.btnAB.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnAB.Icon = null;
			this.btnAB.IconDisabled = null;
			this.btnAB.ImageDisabled = null;
			this.btnAB.ImageEnabledOFF = null;
			this.btnAB.ImageEnabledON = null;
			this.btnAB.Location = new System.Drawing.Point(50, 10);
			this.btnAB.Name = "btnAB";
			this.btnAB.RefreshWindow = null;
			this.btnAB.Size = new System.Drawing.Size(40, 40);
			this.btnAB.StopChangeEvent = true;
			this.btnAB.TabIndex = 104;
			this.btnAB.Text = "b";
			this.btnAB.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnAB.TextIdent = "";
			this.btnAB.TransparentBackground = false;
			this.btnAB.UnitNo = -1;
			// 
			// btnAS
			// 
			this.btnAS.BorderColor = System.Drawing.Color.Empty;
			this.btnAS.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnAS.DataIdent = "";
			this.btnAS.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnAS.DropDownMenu = null;
			this.btnAS.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnAS.Icon = null;
			this.btnAS.IconDisabled = null;
			this.btnAS.ImageDisabled = null;
			this.btnAS.ImageEnabledOFF = null;
			this.btnAS.ImageEnabledON = null;
			this.btnAS.Location = new System.Drawing.Point(10, 90);
			this.btnAS.Name = "btnAS";
			this.btnAS.RefreshWindow = null;
			this.btnAS.Size = new System.Drawing.Size(40, 40);
			this.btnAS.StopChangeEvent = true;
			this.btnAS.TabIndex = 102;
			this.btnAS.Text = "s";
			this.btnAS.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnAS.TextIdent = "";
			this.btnAS.TransparentBackground = false;
			this.btnAS.UnitNo = -1;
			// 
			// btnAJ
			// 
			this.btnAJ.BorderColor = System.Drawing.Color.Empty;
			this.btnAJ.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnAJ.DataIdent = "";
			this.btnAJ.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnAJ.DropDownMenu = null;
			this.btnAJ.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnAJ.Icon = null;
			this.btnAJ.IconDisabled = null;
			this.btnAJ.ImageDisabled = null;
			this.btnAJ.ImageEnabledOFF = null;
			this.btnAJ.ImageEnabledON = null;
			this.btnAJ.Location = new System.Drawing.Point(10, 50);
			this.btnAJ.Name = "btnAJ";
			this.btnAJ.RefreshWindow = null;
			this.btnAJ.Size = new System.Drawing.Size(40, 40);
			this.btnAJ.StopChangeEvent = true;
			this.btnAJ.TabIndex = 101;
			this.btnAJ.Text = "j";
			this.btnAJ.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnAJ.TextIdent = "";
			this.btnAJ.TransparentBackground = false;
			this.btnAJ.UnitNo = -1;
			// 
			// btnAA
			// 
			this.btnAA.BorderColor = System.Drawing.Color.Empty;
			this.btnAA.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnAA.DataIdent = "";
			this.btnAA.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnAA.DropDownMenu = null;
			this.btnAA.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnAA.Icon = null;
			this.btnAA.IconDisabled = null;
			this.btnAA.ImageDisabled = null;
			this.btnAA.ImageEnabledOFF = null;
			this.btnAA.ImageEnabledON = null;
			this.btnAA.Location = new System.Drawing.Point(10, 10);
			this.btnAA.Name = "btnAA";
			this.btnAA.RefreshWindow = null;
			this.btnAA.Size = new System.Drawing.Size(40, 40);
			this.btnAA.StopChangeEvent = true;
			this.btnAA.TabIndex = 100;
			this.btnAA.Text = "a";
			this.btnAA.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnAA.TextIdent = "";
			this.btnAA.TransparentBackground = false;
			this.btnAA.UnitNo = -1;
			// 
			// tabSymbol
			// 
			this.tabSymbol.Controls.Add(this.btnS28);
			this.tabSymbol.Controls.Add(this.btnS18);
			this.tabSymbol.Controls.Add(this.btnS08);
			this.tabSymbol.Controls.Add(this.btnS27);
			this.tabSymbol.Controls.Add(this.btnS17);
			this.tabSymbol.Controls.Add(this.btnS07);
			this.tabSymbol.Controls.Add(this.btnS26);
			this.tabSymbol.Controls.Add(this.btnS16);
			this.tabSymbol.Controls.Add(this.btnS06);
			this.tabSymbol.Controls.Add(this.btnS25);
			this.tabSymbol.Controls.Add(this.btnS15);
			this.tabSymbol.Controls.Add(this.btnS05);
			this.tabSymbol.Controls.Add(this.btnS24);
			this.tabSymbol.Controls.Add(this.btnS14);
			this.tabSymbol.Controls.Add(this.btnS04);
			this.tabSymbol.Controls.Add(this.btnS32);
			this.tabSymbol.Controls.Add(this.btnS23);
			this.tabSymbol.Controls.Add(this.btnS13);
			this.tabSymbol.Controls.Add(this.btnS03);
			this.tabSymbol.Controls.Add(this.btnS22);
			this.tabSymbol.Controls.Add(this.btnS12);
			this.tabSymbol.Controls.Add(this.btnS02);
			this.tabSymbol.Controls.Add(this.btnS31);
			this.tabSymbol.Controls.Add(this.btnS21);
			this.tabSymbol.Controls.Add(this.btnS11);
			this.tabSymbol.Controls.Add(this.btnS01);
			this.tabSymbol.Controls.Add(this.btnS30);
			this.tabSymbol.Controls.Add(this.btnS20);
			this.tabSymbol.Controls.Add(this.btnS10);
			this.tabSymbol.Controls.Add(this.btnS00);
			this.tabSymbol.Location = new System.Drawing.Point(4, 26);
			this.tabSymbol.Name = "tabSymbol";
			this.tabSymbol.Size = new System.Drawing.Size(744, 218);
			this.tabSymbol.Text = "記号";
			// 
			// btnS28
			// 
			this.btnS28.BorderColor = System.Drawing.Color.Empty;
			this.btnS28.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnS28.DataIdent = "";
			this.btnS28.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnS28.DropDownMenu = null;
			this.btnS28.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnS28.Icon = null;
			this.btnS28.IconDisabled = null;
			this.btnS28.ImageDisabled = null;
			this.btnS28.ImageEnabledOFF = null;
			this.btnS28.ImageEnabledON = null;
			this.btnS28.Location = new System.Drawing.Point(330, 90);
			this.btnS28.Name = "btnS28";
			this.btnS28.RefreshWindow = null;
			this.btnS28.Size = new System.Drawing.Size(40, 40);
			this.btnS28.StopChangeEvent = true;
			this.btnS28.TabIndex = 99;
			this.btnS28.Text = ")";
			this.btnS28.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnS28.TextIdent = "";
			this.btnS28.TransparentBackground = false;
			this.btnS28.UnitNo = -1;
			// 
			// btnS18
			// 
			this.btnS18.BorderColor = System.Drawing.Color.Empty;
			this.btnS18.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnS18.DataIdent = "";
			this.btnS18.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnS18.DropDownMenu = null;
			this.btnS18.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnS18.Icon = null;
			this.btnS18.IconDisabled = null;
			this.btnS18.ImageDisabled = null;
			this.btnS18.ImageEnabledOFF = null;
			this.btnS18.ImageEnabledON = null;
			this.btnS18.Location = new System.Drawing.Point(330, 50);
			this.btnS18.Name = "btnS18";
			this.btnS18.RefreshWindow = null;
			this.btnS18.Size = new System.Drawing.Size(40, 40);
			this.btnS18.StopChangeEvent = true;
			this.btnS18.TabIndex = 98;
			this.btnS18.Text = "?";
			this.btnS18.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnS18.TextIdent = "";
			this.btnS18.TransparentBackground = false;
			this.btnS18.UnitNo = -1;
			// 
			// btnS08
			// 
			this.btnS08.BorderColor = System.Drawing.Color.Empty;
			this.btnS08.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnS08.DataIdent = "";
			this.btnS08.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnS08.DropDownMenu = null;
			this.btnS08.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnS08.Icon = null;
			this.btnS08.IconDisabled = null;
			this.btnS08.ImageDisabled = null;
			this.btnS08.ImageEnabledOFF = null;
			this.btnS08.ImageEnabledON = null;
			this.btnS08.Location = new System.Drawing.Point(330, 10);
			this.btnS08.Name = "btnS08";
			this.btnS08.RefreshWindow = null;
			this.btnS08.Size = new System.Drawing.Size(40, 40);
			this.btnS08.StopChangeEvent = true;
			this.btnS08.TabIndex = 97;
			this.btnS08.Text = "}";
			this.btnS08.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnS08.TextIdent = "";
			this.btnS08.TransparentBackground = false;
			this.btnS08.UnitNo = -1;
			// 
			// btnS27
			// 
			this.btnS27.BorderColor = System.Drawing.Color.Empty;
			this.btnS27.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnS27.DataIdent = "";
			this.btnS27.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnS27.DropDownMenu = null;
			this.btnS27.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnS27.Icon = null;
			this.btnS27.IconDisabled = null;
			this.btnS27.ImageDisabled = null;
			this.btnS27.ImageEnabledOFF = null;
			this.btnS27.ImageEnabledON = null;
			this.btnS27.Location = new System.Drawing.Point(290, 90);
			this.btnS27.Name = "btnS27";
			this.btnS27.RefreshWindow = null;
			this.btnS27.Size = new System.Drawing.Size(40, 40);
			this.btnS27.StopChangeEvent = true;
			this.btnS27.TabIndex = 94;
			this.btnS27.Text = "(";
			this.btnS27.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnS27.TextIdent = "";
			this.btnS27.TransparentBackground = false;
			this.btnS27.UnitNo = -1;
			// 
			// btnS17
			// 
			this.btnS17.BorderColor = System.Drawing.Color.Empty;
			this.btnS17.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnS17.DataIdent = "";
			this.btnS17.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnS17.DropDownMenu = null;
			this.btnS17.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnS17.Icon = null;
			this.btnS17.IconDisabled = null;
			this.btnS17.ImageDisabled = null;
			this.btnS17.ImageEnabledOFF = null;
			this.btnS17.ImageEnabledON = null;
			this.btnS17.Location = new System.Drawing.Point(290, 50);
			this.btnS17.Name = "btnS17";
			this.btnS17.RefreshWindow = null;
			this.btnS17.Size = new System.Drawing.Size(40, 40);
			this.btnS17.StopChangeEvent = true;
			this.btnS17.TabIndex = 93;
			this.btnS17.Text = "!";
			this.btnS17.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnS17.TextIdent = "";
			this.btnS17.TransparentBackground = false;
			this.btnS17.UnitNo = -1;
			// 
			// btnS07
			// 
			this.btnS07.BorderColor = System.Drawing.Color.Empty;
			this.btnS07.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnS07.DataIdent = "";
			this.btnS07.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnS07.DropDownMenu = null;
			this.btnS07.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnS07.Icon = null;
			this.btnS07.IconDisabled = null;
			this.btnS07.ImageDisabled = null;
			this.btnS07.ImageEnabledOFF = null;
			this.btnS07.ImageEnabledON = null;
			this.btnS07.Location = new System.Drawing.Point(290, 10);
			this.btnS07.Name = "btnS07";
			this.btnS07.RefreshWindow = null;
			this.btnS07.Size = new System.Drawing.Size(40, 40);
			this.btnS07.StopChangeEvent = true;
			this.btnS07.TabIndex = 92;
			this.btnS07.Text = "{";
			this.btnS07.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnS07.TextIdent = "";
			this.btnS07.TransparentBackground = false;
			this.btnS07.UnitNo = -1;
			// 
			// btnS26
			// 
			this.btnS26.BorderColor = System.Drawing.Color.Empty;
			this.btnS26.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnS26.DataIdent = "";
			this.btnS26.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnS26.DropDownMenu = null;
			this.btnS26.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnS26.Icon = null;
			this.btnS26.IconDisabled = null;
			this.btnS26.ImageDisabled = null;
			this.btnS26.ImageEnabledOFF = null;
			this.btnS26.ImageEnabledON = null;
			this.btnS26.Location = new System.Drawing.Point(250, 90);
			this.btnS26.Name = "btnS26";
			this.btnS26.RefreshWindow = null;
			this.btnS26.Size = new System.Drawing.Size(40, 40);
			this.btnS26.StopChangeEvent = true;
			this.btnS26.TabIndex = 89;
			this.btnS26.Text = "`";
			this.btnS26.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnS26.TextIdent = "";
			this.btnS26.TransparentBackground = false;
			this.btnS26.UnitNo = -1;
			// 
			// btnS16
			// 
			this.btnS16.BorderColor = System.Drawing.Color.Empty;
			this.btnS16.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnS16.DataIdent = "";
			this.btnS16.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnS16.DropDownMenu = null;
			this.btnS16.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnS16.Icon = null;
			this.btnS16.IconDisabled = null;
			this.btnS16.ImageDisabled = null;
			this.btnS16.ImageEnabledOFF = null;
			this.btnS16.ImageEnabledON = null;
			this.btnS16.Location = new System.Drawing.Point(250, 50);
			this.btnS16.Name = "btnS16";
			this.btnS16.RefreshWindow = null;
			this.btnS16.Size = new System.Drawing.Size(40, 40);
			this.btnS16.StopChangeEvent = true;
			this.btnS16.TabIndex = 88;
			this.btnS16.Text = "~";
			this.btnS16.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnS16.TextIdent = "";
			this.btnS16.TransparentBackground = false;
			this.btnS16.UnitNo = -1;
			// 
			// btnS06
			// 
			this.btnS06.BorderColor = System.Drawing.Color.Empty;
			this.btnS06.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnS06.DataIdent = "";
			this.btnS06.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnS06.DropDownMenu = null;
			this.btnS06.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnS06.Icon = null;
			this.btnS06.IconDisabled = null;
			this.btnS06.ImageDisabled = null;
			this.btnS06.ImageEnabledOFF = null;
			this.btnS06.ImageEnabledON = null;
			this.btnS06.Location = new System.Drawing.Point(250, 10);
			this.btnS06.Name = "btnS06";
			this.btnS06.RefreshWindow = null;
			this.btnS06.Size = new System.Drawing.Size(40, 40);
			this.btnS06.StopChangeEvent = true;
			this.btnS06.TabIndex = 87;
			this.btnS06.Text = "]";
			this.btnS06.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnS06.TextIdent = "";
			this.btnS06.TransparentBackground = false;
			this.btnS06.UnitNo = -1;
			// 
			// btnS25
			// 
			this.btnS25.BorderColor = System.Drawing.Color.Empty;
			this.btnS25.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnS25.DataIdent = "";
			this.btnS25.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnS25.DropDownMenu = null;
			this.btnS25.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnS25.Icon = null;
			this.btnS25.IconDisabled = null;
			this.btnS25.ImageDisabled = null;
			this.btnS25.ImageEnabledOFF = null;
			this.btnS25.ImageEnabledON = null;
			this.btnS25.Location = new System.Drawing.Point(210, 90);
			this.btnS25.Name = "btnS25";
			this.btnS25.RefreshWindow = null;
			this.btnS25.Size = new System.Drawing.Size(40, 40);
			this.btnS25.StopChangeEvent = true;
			this.btnS25.TabIndex = 84;
			this.btnS25.Text = "/";
			this.btnS25.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnS25.TextIdent = "";
			this.btnS25.TransparentBackground = false;
			this.btnS25.UnitNo = -1;
			// 
			// btnS15
			// 
			this.btnS15.BorderColor = System.Drawing.Color.Empty;
			this.btnS15.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnS15.DataIdent = "";
			this.btnS15.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnS15.DropDownMenu = null;
			this.btnS15.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnS15.Icon = null;
			this.btnS15.IconDisabled = null;
			this.btnS15.ImageDisabled = null;
			this.btnS15.ImageEnabledOFF = null;
			this.btnS15.ImageEnabledON = null;
			this.btnS15.Location = new System.Drawing.Point(210, 50);
			this.btnS15.Name = "btnS15";
			this.btnS15.RefreshWindow = null;
			this.btnS15.Size = new System.Drawing.Size(40, 40);
			this.btnS15.StopChangeEvent = true;
			this.btnS15.TabIndex = 83;
			this.btnS15.Text = "^";
			this.btnS15.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnS15.TextIdent = "";
			this.btnS15.TransparentBackground = false;
			this.btnS15.UnitNo = -1;
			// 
			// btnS05
			// 
			this.btnS05.BorderColor = System.Drawing.Color.Empty;
			this.btnS05.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnS05.DataIdent = "";
			this.btnS05.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnS05.DropDownMenu = null;
			this.btnS05.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnS05.Icon = null;
			this.btnS05.IconDisabled = null;
			this.btnS05.ImageDisabled = null;
			this.btnS05.ImageEnabledOFF = null;
			this.btnS05.ImageEnabledON = null;
			this.btnS05.Location = new System.Drawing.Point(210, 10);
			this.btnS05.Name = "btnS05";
			this.btnS05.RefreshWindow = null;
			this.btnS05.Size = new System.Drawing.Size(40, 40);
			this.btnS05.StopChangeEvent = true;
			this.btnS05.TabIndex = 82;
			this.btnS05.Text = "[";
			this.btnS05.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnS05.TextIdent = "";
			this.btnS05.TransparentBackground = false;
			this.btnS05.UnitNo = -1;
			// 
			// btnS24
			// 
			this.btnS24.BorderColor = System.Drawing.Color.Empty;
			this.btnS24.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnS24.DataIdent = "";
			this.btnS24.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnS24.DropDownMenu = null;
			this.btnS24.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnS24.Icon = null;
			this.btnS24.IconDisabled = null;
			this.btnS24.ImageDisabled = null;
			this.btnS24.ImageEnabledOFF = null;
			this.btnS24.ImageEnabledON = null;
			this.btnS24.Location = new System.Drawing.Point(170, 90);
			this.btnS24.Name = "btnS24";
			this.btnS24.RefreshWindow = null;
			this.btnS24.Size = new System.Drawing.Size(40, 40);
			this.btnS24.StopChangeEvent = true;
			this.btnS24.TabIndex = 79;
			this.btnS24.Text = "*";
			this.btnS24.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnS24.TextIdent = "";
			this.btnS24.TransparentBackground = false;
			this.btnS24.UnitNo = -1;
			// 
			// btnS14
			// 
			this.btnS14.BorderColor = System.Drawing.Color.Empty;
			this.btnS14.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnS14.DataIdent = "";
			this.btnS14.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnS14.DropDownMenu = null;
			this.btnS14.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnS14.Icon = null;
			this.btnS14.IconDisabled = null;
			this.btnS14.ImageDisabled = null;
			this.btnS14.ImageEnabledOFF = null;
			this.btnS14.ImageEnabledON = null;
			this.btnS14.Location = new System.Drawing.Point(170, 50);
			this.btnS14.Name = "btnS14";
			this.btnS14.RefreshWindow = null;
			this.btnS14.Size = new System.Drawing.Size(40, 40);
			this.btnS14.StopChangeEvent = true;
			this.btnS14.TabIndex = 78;
			this.btnS14.Text = ">";
			this.btnS14.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnS14.TextIdent = "";
			this.btnS14.TransparentBackground = false;
			this.btnS14.UnitNo = -1;
			// 
			// btnS04
			// 
			this.btnS04.BorderColor = System.Drawing.Color.Empty;
			this.btnS04.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnS04.DataIdent = "";
			this.btnS04.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnS04.DropDownMenu = null;
			this.btnS04.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnS04.Icon = null;
			this.btnS04.IconDisabled = null;
			this.btnS04.ImageDisabled = null;
			this.btnS04.ImageEnabledOFF = null;
			this.btnS04.ImageEnabledON = null;
			this.btnS04.Location = new System.Drawing.Point(170, 10);
			this.btnS04.Name = "btnS04";
			this.btnS04.RefreshWindow = null;
			this.btnS04.Size = new System.Drawing.Size(40, 40);
			this.btnS04.StopChangeEvent = true;
			this.btnS04.TabIndex = 77;
			this.btnS04.Text = "\'";
			this.btnS04.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnS04.TextIdent = "";
			this.btnS04.TransparentBackground = false;
			this.btnS04.UnitNo = -1;
			// 
			// btnS32
			// 
			this.btnS32.BorderColor = System.Drawing.Color.Empty;
			this.btnS32.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnS32.DataIdent = "";
			this.btnS32.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnS32.DropDownMenu = null;
			this.btnS32.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnS32.Icon = null;
			this.btnS32.IconDisabled = null;
			this.btnS32.ImageDisabled = null;
			this.btnS32.ImageEnabledOFF = null;
			this.btnS32.ImageEnabledON = null;
			this.btnS32.Location = new System.Drawing.Point(90, 130);
			this.btnS32.Name = "btnS32";
			this.btnS32.RefreshWindow = null;
			this.btnS32.Size = new System.Drawing.Size(40, 40);
			this.btnS32.StopChangeEvent = true;
			this.btnS32.TabIndex = 75;
			this.btnS32.Text = "\"";
			this.btnS32.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnS32.TextIdent = "";
			this.btnS32.TransparentBackground = false;
			this.btnS32.UnitNo = -1;
			// 
			// btnS23
			// 
			this.btnS23.BorderColor = System.Drawing.Color.Empty;
			this.btnS23.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnS23.DataIdent = "";
			this.btnS23.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnS23.DropDownMenu = null;
			this.btnS23.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnS23.Icon = null;
			this.btnS23.IconDisabled = null;
			this.btnS23.ImageDisabled = null;
			this.btnS23.ImageEnabledOFF = null;
			this.btnS23.ImageEnabledON = null;
			this.btnS23.Location = new System.Drawing.Point(130, 90);
			this.btnS23.Name = "btnS23";
			this.btnS23.RefreshWindow = null;
			this.btnS23.Size = new System.Drawing.Size(40, 40);
			this.btnS23.StopChangeEvent = true;
			this.btnS23.TabIndex = 74;
			this.btnS23.Text = "-";
			this.btnS23.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnS23.TextIdent = "";
			this.btnS23.TransparentBackground = false;
			this.btnS23.UnitNo = -1;
			// 
			// btnS13
			// 
			this.btnS13.BorderColor = System.Drawing.Color.Empty;
			this.btnS13.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnS13.DataIdent = "";
			this.btnS13.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnS13.DropDownMenu = null;
			this.btnS13.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnS13.Icon = null;
			this.btnS13.IconDisabled = null;
			this.btnS13.ImageDisabled = null;
			this.btnS13.ImageEnabledOFF = null;
			this.btnS13.ImageEnabledON = null;
			this.btnS13.Location = new System.Drawing.Point(130, 50);
			this.btnS13.Name = "btnS13";
			this.btnS13.RefreshWindow = null;
			this.btnS13.Size = new System.Drawing.Size(40, 40);
			this.btnS13.StopChangeEvent = true;
			this.btnS13.TabIndex = 73;
			this.btnS13.Text = "<";
			this.btnS13.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnS13.TextIdent = "";
			this.btnS13.TransparentBackground = false;
			this.btnS13.UnitNo = -1;
			// 
			// btnS03
			// 
			this.btnS03.BorderColor = System.Drawing.Color.Empty;
			this.btnS03.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnS03.DataIdent = "";
			this.btnS03.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnS03.DropDownMenu = null;
			this.btnS03.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnS03.Icon = null;
			this.btnS03.IconDisabled = null;
			this.btnS03.ImageDisabled = null;
			this.btnS03.ImageEnabledOFF = null;
			this.btnS03.ImageEnabledON = null;
			this.btnS03.Location = new System.Drawing.Point(130, 10);
			this.btnS03.Name = "btnS03";
			this.btnS03.RefreshWindow = null;
			this.btnS03.Size = new System.Drawing.Size(40, 40);
			this.btnS03.StopChangeEvent = true;
			this.btnS03.TabIndex = 72;
			this.btnS03.Text = "%";
			this.btnS03.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnS03.TextIdent = "";
			this.btnS03.TransparentBackground = false;
			this.btnS03.UnitNo = -1;
			// 
			// btnS22
			// 
			this.btnS22.BorderColor = System.Drawing.Color.Empty;
			this.btnS22.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnS22.DataIdent = "";
			this.btnS22.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnS22.DropDownMenu = null;
			this.btnS22.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnS22.Icon = null;
			this.btnS22.IconDisabled = null;
			this.btnS22.ImageDisabled = null;
			this.btnS22.ImageEnabledOFF = null;
			this.btnS22.ImageEnabledON = null;
			this.btnS22.Location = new System.Drawing.Point(90, 90);
			this.btnS22.Name = "btnS22";
			this.btnS22.RefreshWindow = null;
			this.btnS22.Size = new System.Drawing.Size(40, 40);
			this.btnS22.StopChangeEvent = true;
			this.btnS22.TabIndex = 69;
			this.btnS22.Text = "+";
			this.btnS22.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnS22.TextIdent = "";
			this.btnS22.TransparentBackground = false;
			this.btnS22.UnitNo = -1;
			// 
			// btnS12
			// 
			this.btnS12.BorderColor = System.Drawing.Color.Empty;
			this.btnS12.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnS12.DataIdent = "";
			this.btnS12.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnS12.DropDownMenu = null;
			this.btnS12.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnS12.Icon = null;
			this.btnS12.IconDisabled = null;
			this.btnS12.ImageDisabled = null;
			this.btnS12.ImageEnabledOFF = null;
			this.btnS12.ImageEnabledON = null;
			this.btnS12.Location = new System.Drawing.Point(90, 50);
			this.btnS12.Name = "btnS12";
			this.btnS12.RefreshWindow = null;
			this.btnS12.Size = new System.Drawing.Size(40, 40);
			this.btnS12.StopChangeEvent = true;
			this.btnS12.TabIndex = 68;
			this.btnS12.Text = "=";
			this.btnS12.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnS12.TextIdent = "";
			this.btnS12.TransparentBackground = false;
			this.btnS12.UnitNo = -1;
			// 
			// btnS02
			// 
			this.btnS02.BorderColor = System.Drawing.Color.Empty;
			this.btnS02.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnS02.DataIdent = "";
			this.btnS02.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnS02.DropDownMenu = null;
			this.btnS02.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnS02.Icon = null;
			this.btnS02.IconDisabled = null;
			this.btnS02.ImageDisabled = null;
			this.btnS02.ImageEnabledOFF = null;
			this.btnS02.ImageEnabledON = null;
			this.btnS02.Location = new System.Drawing.Point(90, 10);
			this.btnS02.Name = "btnS02";
			this.btnS02.RefreshWindow = null;
			this.btnS02.Size = new System.Drawing.Size(40, 40);
			this.btnS02.StopChangeEvent = true;
			this.btnS02.TabIndex = 67;
			this.btnS02.Text = "$";
			this.btnS02.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnS02.TextIdent = "";
			this.btnS02.TransparentBackground = false;
			this.btnS02.UnitNo = -1;
			// 
			// btnS31
			// 
			this.btnS31.BorderColor = System.Drawing.Color.Empty;
			this.btnS31.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnS31.DataIdent = "";
			this.btnS31.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnS31.DropDownMenu = null;
			this.btnS31.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnS31.Icon = null;
			this.btnS31.IconDisabled = null;
			this.btnS31.ImageDisabled = null;
			this.btnS31.ImageEnabledOFF = null;
			this.btnS31.ImageEnabledON = null;
			this.btnS31.Location = new System.Drawing.Point(50, 130);
			this.btnS31.Name = "btnS31";
			this.btnS31.RefreshWindow = null;
			this.btnS31.Size = new System.Drawing.Size(40, 40);
			this.btnS31.StopChangeEvent = true;
			this.btnS31.TabIndex = 65;
			this.btnS31.Text = ";";
			this.btnS31.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnS31.TextIdent = "";
			this.btnS31.TransparentBackground = false;
			this.btnS31.UnitNo = -1;
			// 
			// btnS21
			// 
			this.btnS21.BorderColor = System.Drawing.Color.Empty;
			this.btnS21.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnS21.DataIdent = "";
			this.btnS21.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnS21.DropDownMenu = null;
			this.btnS21.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnS21.Icon = null;
			this.btnS21.IconDisabled = null;
			this.btnS21.ImageDisabled = null;
			this.btnS21.ImageEnabledOFF = null;
			this.btnS21.ImageEnabledON = null;
			this.btnS21.Location = new System.Drawing.Point(50, 90);
			this.btnS21.Name = "btnS21";
			this.btnS21.RefreshWindow = null;
			this.btnS21.Size = new System.Drawing.Size(40, 40);
			this.btnS21.StopChangeEvent = true;
			this.btnS21.TabIndex = 64;
			this.btnS21.Text = "_";
			this.btnS21.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnS21.TextIdent = "";
			this.btnS21.TransparentBackground = false;
			this.btnS21.UnitNo = -1;
			// 
			// btnS11
			// 
			this.btnS11.BorderColor = System.Drawing.Color.Empty;
			this.btnS11.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnS11.DataIdent = "";
			this.btnS11.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnS11.DropDownMenu = null;
			this.btnS11.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnS11.Icon = null;
			this.btnS11.IconDisabled = null;
			this.btnS11.ImageDisabled = null;
			this.btnS11.ImageEnabledOFF = null;
			this.btnS11.ImageEnabledON = null;
			this.btnS11.Location = new System.Drawing.Point(50, 50);
			this.btnS11.Name = "btnS11";
			this.btnS11.RefreshWindow = null;
			this.btnS11.Size = new System.Drawing.Size(40, 40);
			this.btnS11.StopChangeEvent = true;
			this.btnS11.TabIndex = 63;
			this.btnS11.Text = "|";
			this.btnS11.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnS11.TextIdent = "";
			this.btnS11.TransparentBackground = false;
			this.btnS11.UnitNo = -1;
			// 
			// btnS01
			// 
			this.btnS01.BorderColor = System.Drawing.Color.Empty;
			this.btnS01.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnS01.DataIdent = "";
			this.btnS01.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnS01.DropDownMenu = null;
			this.btnS01.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnS01.Icon = null;
			this.btnS01.IconDisabled = null;
			this.btnS01.ImageDisabled = null;
			this.btnS01.ImageEnabledOFF = null;
			this.btnS01.ImageEnabledON = null;
			this.btnS01.Location = new System.Drawing.Point(50, 10);
			this.btnS01.Name = "btnS01";
			this.btnS01.RefreshWindow = null;
			this.btnS01.Size = new System.Drawing.Size(40, 40);
			this.btnS01.StopChangeEvent = true;
			this.btnS01.TabIndex = 62;
			this.btnS01.Text = "#";
			this.btnS01.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnS01.TextIdent = "";
			this.btnS01.TransparentBackground = false;
			this.btnS01.UnitNo = -1;
			// 
			// btnS30
			// 
			this.btnS30.BorderColor = System.Drawing.Color.Empty;
			this.btnS30.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnS30.DataIdent = "";
			this.btnS30.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnS30.DropDownMenu = null;
			this.btnS30.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnS30.Icon = null;
			this.btnS30.IconDisabled = null;
			this.btnS30.ImageDisabled = null;
			this.btnS30.ImageEnabledOFF = null;
			this.btnS30.ImageEnabledON = null;
			this.btnS30.Location = new System.Drawing.Point(10, 130);
			this.btnS30.Name = "btnS30";
			this.btnS30.RefreshWindow = null;
			this.btnS30.Size = new System.Drawing.Size(40, 40);
			this.btnS30.StopChangeEvent = true;
			this.btnS30.TabIndex = 60;
			this.btnS30.Text = ":";
			this.btnS30.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnS30.TextIdent = "";
			this.btnS30.TransparentBackground = false;
			this.btnS30.UnitNo = -1;
			// 
			// btnS20
			// 
			this.btnS20.BorderColor = System.Drawing.Color.Empty;
			this.btnS20.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnS20.DataIdent = "";
			this.btnS20.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnS20.DropDownMenu = null;
			this.btnS20.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnS20.Icon = null;
			this.btnS20.IconDisabled = null;
			this.btnS20.ImageDisabled = null;
			this.btnS20.ImageEnabledOFF = null;
			this.btnS20.ImageEnabledON = null;
			this.btnS20.Location = new System.Drawing.Point(10, 90);
			this.btnS20.Name = "btnS20";
			this.btnS20.RefreshWindow = null;
			this.btnS20.Size = new System.Drawing.Size(40, 40);
			this.btnS20.StopChangeEvent = true;
			this.btnS20.TabIndex = 59;
			this.btnS20.Text = "&";
			this.btnS20.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnS20.TextIdent = "";
			this.btnS20.TransparentBackground = false;
			this.btnS20.UnitNo = -1;
			// 
			// btnS10
			// 
			this.btnS10.BorderColor = System.Drawing.Color.Empty;
			this.btnS10.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnS10.DataIdent = "";
			this.btnS10.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnS10.DropDownMenu = null;
			this.btnS10.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnS10.Icon = null;
			this.btnS10.IconDisabled = null;
			this.btnS10.ImageDisabled = null;
			this.btnS10.ImageEnabledOFF = null;
			this.btnS10.ImageEnabledON = null;
			this.btnS10.Location = new System.Drawing.Point(10, 50);
			this.btnS10.Name = "btnS10";
			this.btnS10.RefreshWindow = null;
			this.btnS10.Size = new System.Drawing.Size(40, 40);
			this.btnS10.StopChangeEvent = true;
			this.btnS10.TabIndex = 58;
			this.btnS10.Text = "\\";
			this.btnS10.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnS10.TextIdent = "";
			this.btnS10.TransparentBackground = false;
			this.btnS10.UnitNo = -1;
			// 
			// btnS00
			// 
			this.btnS00.BorderColor = System.Drawing.Color.Empty;
			this.btnS00.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnS00.DataIdent = "";
			this.btnS00.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnS00.DropDownMenu = null;
			this.btnS00.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnS00.Icon = null;
			this.btnS00.IconDisabled = null;
			this.btnS00.ImageDisabled = null;
			this.btnS00.ImageEnabledOFF = null;
			this.btnS00.ImageEnabledON = null;
			this.btnS00.Location = new System.Drawing.Point(10, 10);
			this.btnS00.Name = "btnS00";
			this.btnS00.RefreshWindow = null;
			this.btnS00.Size = new System.Drawing.Size(40, 40);
			this.btnS00.StopChangeEvent = true;
			this.btnS00.TabIndex = 57;
			this.btnS00.Text = "@";
			this.btnS00.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnS00.TextIdent = "";
			this.btnS00.TransparentBackground = false;
			this.btnS00.UnitNo = -1;
			// 
			// tabJapanese
			// 
			this.tabJapanese.Controls.Add(this.btnJEnter);
			this.tabJapanese.Controls.Add(this.btnJTrans);
			this.tabJapanese.Controls.Add(this.btnJChange);
			this.tabJapanese.Controls.Add(this.btnJMaru);
			this.tabJapanese.Controls.Add(this.btnJTen);
			this.tabJapanese.Controls.Add(this.btnJPoint);
			this.tabJapanese.Controls.Add(this.btnJRo);
			this.tabJapanese.Controls.Add(this.btnJPeriod);
			this.tabJapanese.Controls.Add(this.btnJMo);
			this.tabJapanese.Controls.Add(this.btnJHo);
			this.tabJapanese.Controls.Add(this.btnJLine);
			this.tabJapanese.Controls.Add(this.btnJRe);
			this.tabJapanese.Controls.Add(this.btnJCamma);
			this.tabJapanese.Controls.Add(this.btnJMe);
			this.tabJapanese.Controls.Add(this.btnJHe);
			this.tabJapanese.Controls.Add(this.btnJNn);
			this.tabJapanese.Controls.Add(this.btnJRu);
			this.tabJapanese.Controls.Add(this.btnJYo);
			this.tabJapanese.Controls.Add(this.btnJMu);
			this.tabJapanese.Controls.Add(this.btnJHu);
			this.tabJapanese.Controls.Add(this.btnJWo);
			this.tabJapanese.Controls.Add(this.btnJRi);
			this.tabJapanese.Controls.Add(this.btnJYu);
			this.tabJapanese.Controls.Add(this.btnJMi);
			this.tabJapanese.Controls.Add(this.btnJHi);
			this.tabJapanese.Controls.Add(this.btnJWa);
			this.tabJapanese.Controls.Add(this.btnJRa);
			this.tabJapanese.Controls.Add(this.btnJYa);
			this.tabJapanese.Controls.Add(this.btnJMa);
			this.tabJapanese.Controls.Add(this.btnJHa);
			this.tabJapanese.Controls.Add(this.btnJNo);
			this.tabJapanese.Controls.Add(this.btnJTo);
			this.tabJapanese.Controls.Add(this.btnJSo);
			this.tabJapanese.Controls.Add(this.btnJKo);
			this.tabJapanese.Controls.Add(this.btnJO);
			this.tabJapanese.Controls.Add(this.btnJNe);
			this.tabJapanese.Controls.Add(this.btnJTe);
			this.tabJapanese.Controls.Add(this.btnJSe);
			this.tabJapanese.Controls.Add(this.btnJKe);
			this.tabJapanese.Controls.Add(this.btnJE);
			this.tabJapanese.Controls.Add(this.btnJNu);
			this.tabJapanese.Controls.Add(this.btnJTu);
			this.tabJapanese.Controls.Add(this.btnJSu);
			this.tabJapanese.Controls.Add(this.btnJKu);
			this.tabJapanese.Controls.Add(this.btnJU);
			this.tabJapanese.Controls.Add(this.btnJNi);
			this.tabJapanese.Controls.Add(this.btnJTi);
			this.tabJapanese.Controls.Add(this.btnJSi);
			this.tabJapanese.Controls.Add(this.btnJKi);
			this.tabJapanese.Controls.Add(this.btnJI);
			this.tabJapanese.Controls.Add(this.btnJNa);
			this.tabJapanese.Controls.Add(this.btnJTa);
			this.tabJapanese.Controls.Add(this.btnJSa);
			this.tabJapanese.Controls.Add(this.btnJKa);
			this.tabJapanese.Controls.Add(this.btnJA);
			this.tabJapanese.Location = new System.Drawing.Point(4, 26);
			this.tabJapanese.Name = "tabJapanese";
			this.tabJapanese.Size = new System.Drawing.Size(744, 218);
			this.tabJapanese.Text = "あ";
			// 
			// btnJEnter
			// 
			this.btnJEnter.BorderColor = System.Drawing.Color.Empty;
			this.btnJEnter.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJEnter.DataIdent = "";
			this.btnJEnter.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJEnter.DropDownMenu = null;
			this.btnJEnter.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJEnter.Icon = null;
			this.btnJEnter.IconDisabled = null;
			this.btnJEnter.ImageDisabled = null;
			this.btnJEnter.ImageEnabledOFF = null;
			this.btnJEnter.ImageEnabledON = null;
			this.btnJEnter.Location = new System.Drawing.Point(490, 170);
			this.btnJEnter.Name = "btnJEnter";
			this.btnJEnter.RefreshWindow = null;
			this.btnJEnter.Size = new System.Drawing.Size(80, 40);
			this.btnJEnter.StopChangeEvent = true;
			this.btnJEnter.TabIndex = 56;
			this.btnJEnter.Text = "確定";
			this.btnJEnter.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJEnter.TextIdent = "";
			this.btnJEnter.TransparentBackground = false;
			this.btnJEnter.UnitNo = -1;
			this.btnJEnter.Click += new System.EventHandler(this.btnJEnter_Click);
			// 
			// btnJTrans
			// 
			this.btnJTrans.BorderColor = System.Drawing.Color.Empty;
			this.btnJTrans.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJTrans.DataIdent = "";
			this.btnJTrans.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJTrans.DropDownMenu = null;
			this.btnJTrans.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJTrans.Icon = null;
			this.btnJTrans.IconDisabled = null;
			this.btnJTrans.ImageDisabled = null;
			this.btnJTrans.ImageEnabledOFF = null;
			this.btnJTrans.ImageEnabledON = null;
			this.btnJTrans.Location = new System.Drawing.Point(490, 130);
			this.btnJTrans.Name = "btnJTrans";
			this.btnJTrans.RefreshWindow = null;
			this.btnJTrans.Size = new System.Drawing.Size(80, 40);
			this.btnJTrans.StopChangeEvent = true;
			this.btnJTrans.TabIndex = 55;
			this.btnJTrans.Text = "変換";
			this.btnJTrans.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJTrans.TextIdent = "";
			this.btnJTrans.TransparentBackground = false;
			this.btnJTrans.UnitNo = -1;
			this.btnJTrans.Click += new System.EventHandler(this.btnJTrans_Click);
			// 
			// btnJChange
			// 
			this.btnJChange.BorderColor = System.Drawing.Color.Empty;
			this.btnJChange.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJChange.DataIdent = "";
			this.btnJChange.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJChange.DropDownMenu = null;
			this.btnJChange.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJChange.Icon = null;
			this.btnJChange.IconDisabled = null;
			this.btnJChange.ImageDisabled = null;
			this.btnJChange.ImageEnabledOFF = null;
			this.btnJChange.ImageEnabledON = null;
			this.btnJChange.Location = new System.Drawing.Point(490, 50);
			this.btnJChange.Name = "btnJChange";
			this.btnJChange.RefreshWindow = null;
			this.btnJChange.Size = new System.Drawing.Size(80, 40);
			this.btnJChange.StopChangeEvent = true;
			this.btnJChange.TabIndex = 54;
			this.btnJChange.Text = "あ／ぁ";
			this.btnJChange.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJChange.TextIdent = "";
			this.btnJChange.TransparentBackground = false;
			this.btnJChange.UnitNo = -1;
			this.btnJChange.Click += new System.EventHandler(this.btnJChange_Click);
			// 
			// btnJMaru
			// 
			this.btnJMaru.BorderColor = System.Drawing.Color.Empty;
			this.btnJMaru.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJMaru.DataIdent = "";
			this.btnJMaru.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJMaru.DropDownMenu = null;
			this.btnJMaru.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJMaru.Icon = null;
			this.btnJMaru.IconDisabled = null;
			this.btnJMaru.ImageDisabled = null;
			this.btnJMaru.ImageEnabledOFF = null;
			this.btnJMaru.ImageEnabledON = null;
			this.btnJMaru.Location = new System.Drawing.Point(530, 10);
			this.btnJMaru.Name = "btnJMaru";
			this.btnJMaru.RefreshWindow = null;
			this.btnJMaru.Size = new System.Drawing.Size(40, 40);
			this.btnJMaru.StopChangeEvent = true;
			this.btnJMaru.TabIndex = 53;
			this.btnJMaru.Text = "゜";
			this.btnJMaru.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJMaru.TextIdent = "";
			this.btnJMaru.TransparentBackground = false;
			this.btnJMaru.UnitNo = -1;
			// 
			// btnJTen
			// 
			this.btnJTen.BorderColor = System.Drawing.Color.Empty;
			this.btnJTen.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJTen.DataIdent = "";
			this.btnJTen.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJTen.DropDownMenu = null;
			this.btnJTen.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJTen.Icon = null;
			this.btnJTen.IconDisabled = null;
			this.btnJTen.ImageDisabled = null;
			this.btnJTen.ImageEnabledOFF = null;
			this.btnJTen.ImageEnabledON = null;
			this.btnJTen.Location = new System.Drawing.Point(490, 10);
			this.btnJTen.Name = "btnJTen";
			this.btnJTen.RefreshWindow = null;
			this.btnJTen.Size = new System.Drawing.Size(40, 40);
			this.btnJTen.StopChangeEvent = true;
			this.btnJTen.TabIndex = 52;
			this.btnJTen.Text = "゛";
			this.btnJTen.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJTen.TextIdent = "";
			this.btnJTen.TransparentBackground = false;
			this.btnJTen.UnitNo = -1;
			// 
			// btnJPoint
			// 
			this.btnJPoint.BorderColor = System.Drawing.Color.Empty;
			this.btnJPoint.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJPoint.DataIdent = "";
			this.btnJPoint.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJPoint.DropDownMenu = null;
			this.btnJPoint.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJPoint.Icon = null;
			this.btnJPoint.IconDisabled = null;
			this.btnJPoint.ImageDisabled = null;
			this.btnJPoint.ImageEnabledOFF = null;
			this.btnJPoint.ImageEnabledON = null;
			this.btnJPoint.Location = new System.Drawing.Point(410, 170);
			this.btnJPoint.Name = "btnJPoint";
			this.btnJPoint.RefreshWindow = null;
			this.btnJPoint.Size = new System.Drawing.Size(40, 40);
			this.btnJPoint.StopChangeEvent = true;
			this.btnJPoint.TabIndex = 51;
			this.btnJPoint.Text = "・";
			this.btnJPoint.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJPoint.TextIdent = "";
			this.btnJPoint.TransparentBackground = false;
			this.btnJPoint.UnitNo = -1;
			// 
			// btnJRo
			// 
			this.btnJRo.BorderColor = System.Drawing.Color.Empty;
			this.btnJRo.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJRo.DataIdent = "";
			this.btnJRo.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJRo.DropDownMenu = null;
			this.btnJRo.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJRo.Icon = null;
			this.btnJRo.IconDisabled = null;
			this.btnJRo.ImageDisabled = null;
			this.btnJRo.ImageEnabledOFF = null;
			this.btnJRo.ImageEnabledON = null;
			this.btnJRo.Location = new System.Drawing.Point(410, 130);
			this.btnJRo.Name = "btnJRo";
			this.btnJRo.RefreshWindow = null;
			this.btnJRo.Size = new System.Drawing.Size(40, 40);
			this.btnJRo.StopChangeEvent = true;
			this.btnJRo.TabIndex = 50;
			this.btnJRo.Text = "ろ";
			this.btnJRo.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJRo.TextIdent = "";
			this.btnJRo.TransparentBackground = false;
			this.btnJRo.UnitNo = -1;
			// 
			// btnJPeriod
			// 
			this.btnJPeriod.BorderColor = System.Drawing.Color.Empty;
			this.btnJPeriod.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJPeriod.DataIdent = "";
			this.btnJPeriod.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJPeriod.DropDownMenu = null;
			this.btnJPeriod.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJPeriod.Icon = null;
			this.btnJPeriod.IconDisabled = null;
			this.btnJPeriod.ImageDisabled = null;
			this.btnJPeriod.ImageEnabledOFF = null;
			this.btnJPeriod.ImageEnabledON = null;
			this.btnJPeriod.Location = new System.Drawing.Point(410, 90);
			this.btnJPeriod.Name = "btnJPeriod";
			this.btnJPeriod.RefreshWindow = null;
			this.btnJPeriod.Size = new System.Drawing.Size(40, 40);
			this.btnJPeriod.StopChangeEvent = true;
			this.btnJPeriod.TabIndex = 49;
			this.btnJPeriod.Text = "。";
			this.btnJPeriod.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJPeriod.TextIdent = "";
			this.btnJPeriod.TransparentBackground = false;
			this.btnJPeriod.UnitNo = -1;
			// 
			// btnJMo
			// 
			this.btnJMo.BorderColor = System.Drawing.Color.Empty;
			this.btnJMo.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJMo.DataIdent = "";
			this.btnJMo.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJMo.DropDownMenu = null;
			this.btnJMo.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJMo.Icon = null;
			this.btnJMo.IconDisabled = null;
			this.btnJMo.ImageDisabled = null;
			this.btnJMo.ImageEnabledOFF = null;
			this.btnJMo.ImageEnabledON = null;
			this.btnJMo.Location = new System.Drawing.Point(410, 50);
			this.btnJMo.Name = "btnJMo";
			this.btnJMo.RefreshWindow = null;
			this.btnJMo.Size = new System.Drawing.Size(40, 40);
			this.btnJMo.StopChangeEvent = true;
			this.btnJMo.TabIndex = 48;
			this.btnJMo.Text = "も";
			this.btnJMo.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJMo.TextIdent = "";
			this.btnJMo.TransparentBackground = false;
			this.btnJMo.UnitNo = -1;
			// 
			// btnJHo
			// 
			this.btnJHo.BorderColor = System.Drawing.Color.Empty;
			this.btnJHo.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJHo.DataIdent = "";
			this.btnJHo.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJHo.DropDownMenu = null;
			this.btnJHo.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJHo.Icon = null;
			this.btnJHo.IconDisabled = null;
			this.btnJHo.ImageDisabled = null;
			this.btnJHo.ImageEnabledOFF = null;
			this.btnJHo.ImageEnabledON = null;
			this.btnJHo.Location = new System.Drawing.Point(410, 10);
			this.btnJHo.Name = "btnJHo";
			this.btnJHo.RefreshWindow = null;
			this.btnJHo.Size = new System.Drawing.Size(40, 40);
			this.btnJHo.StopChangeEvent = true;
			this.btnJHo.TabIndex = 47;
			this.btnJHo.Text = "ほ";
			this.btnJHo.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJHo.TextIdent = "";
			this.btnJHo.TransparentBackground = false;
			this.btnJHo.UnitNo = -1;
			// 
			// btnJLine
			// 
			this.btnJLine.BorderColor = System.Drawing.Color.Empty;
			this.btnJLine.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJLine.DataIdent = "";
			this.btnJLine.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJLine.DropDownMenu = null;
			this.btnJLine.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJLine.Icon = null;
			this.btnJLine.IconDisabled = null;
			this.btnJLine.ImageDisabled = null;
			this.btnJLine.ImageEnabledOFF = null;
			this.btnJLine.ImageEnabledON = null;
			this.btnJLine.Location = new System.Drawing.Point(370, 170);
			this.btnJLine.Name = "btnJLine";
			this.btnJLine.RefreshWindow = null;
			this.btnJLine.Size = new System.Drawing.Size(40, 40);
			this.btnJLine.StopChangeEvent = true;
			this.btnJLine.TabIndex = 46;
			this.btnJLine.Text = "ー";
			this.btnJLine.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJLine.TextIdent = "";
			this.btnJLine.TransparentBackground = false;
			this.btnJLine.UnitNo = -1;
			// 
			// btnJRe
			// 
			this.btnJRe.BorderColor = System.Drawing.Color.Empty;
			this.btnJRe.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJRe.DataIdent = "";
			this.btnJRe.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJRe.DropDownMenu = null;
			this.btnJRe.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJRe.Icon = null;
			this.btnJRe.IconDisabled = null;
			this.btnJRe.ImageDisabled = null;
			this.btnJRe.ImageEnabledOFF = null;
			this.btnJRe.ImageEnabledON = null;
			this.btnJRe.Location = new System.Drawing.Point(370, 130);
			this.btnJRe.Name = "btnJRe";
			this.btnJRe.RefreshWindow = null;
			this.btnJRe.Size = new System.Drawing.Size(40, 40);
			this.btnJRe.StopChangeEvent = true;
			this.btnJRe.TabIndex = 45;
			this.btnJRe.Text = "れ";
			this.btnJRe.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJRe.TextIdent = "";
			this.btnJRe.TransparentBackground = false;
			this.btnJRe.UnitNo = -1;
			// 
			// btnJCamma
			// 
			this.btnJCamma.BorderColor = System.Drawing.Color.Empty;
			this.btnJCamma.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJCamma.DataIdent = "";
			this.btnJCamma.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJCamma.DropDownMenu = null;
			this.btnJCamma.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJCamma.Icon = null;
			this.btnJCamma.IconDisabled = null;
			this.btnJCamma.ImageDisabled = null;
			this.btnJCamma.ImageEnabledOFF = null;
			this.btnJCamma.ImageEnabledON = null;
			this.btnJCamma.Location = new System.Drawing.Point(370, 90);
			this.btnJCamma.Name = "btnJCamma";
			this.btnJCamma.RefreshWindow = null;
			this.btnJCamma.Size = new System.Drawing.Size(40, 40);
			this.btnJCamma.StopChangeEvent = true;
			this.btnJCamma.TabIndex = 44;
			this.btnJCamma.Text = "、";
			this.btnJCamma.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJCamma.TextIdent = "";
			this.btnJCamma.TransparentBackground = false;
			this.btnJCamma.UnitNo = -1;
			// 
			// btnJMe
			// 
			this.btnJMe.BorderColor = System.Drawing.Color.Empty;
			this.btnJMe.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJMe.DataIdent = "";
			this.btnJMe.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJMe.DropDownMenu = null;
			this.btnJMe.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJMe.Icon = null;
			this.btnJMe.IconDisabled = null;
			this.btnJMe.ImageDisabled = null;
			this.btnJMe.ImageEnabledOFF = null;
			this.btnJMe.ImageEnabledON = null;
			this.btnJMe.Location = new System.Drawing.Point(370, 50);
			this.btnJMe.Name = "btnJMe";
			this.btnJMe.RefreshWindow = null;
			this.btnJMe.Size = new System.Drawing.Size(40, 40);
			this.btnJMe.StopChangeEvent = true;
			this.btnJMe.TabIndex = 43;
			this.btnJMe.Text = "め";
			this.btnJMe.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJMe.TextIdent = "";
			this.btnJMe.TransparentBackground = false;
			this.btnJMe.UnitNo = -1;
			// 
			// btnJHe
			// 
			this.btnJHe.BorderColor = System.Drawing.Color.Empty;
			this.btnJHe.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJHe.DataIdent = "";
			this.btnJHe.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJHe.DropDownMenu = null;
			this.btnJHe.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJHe.Icon = null;
			this.btnJHe.IconDisabled = null;
			this.btnJHe.ImageDisabled = null;
			this.btnJHe.ImageEnabledOFF = null;
			this.btnJHe.ImageEnabledON = null;
			this.btnJHe.Location = new System.Drawing.Point(370, 10);
			this.btnJHe.Name = "btnJHe";
			this.btnJHe.RefreshWindow = null;
			this.btnJHe.Size = new System.Drawing.Size(40, 40);
			this.btnJHe.StopChangeEvent = true;
			this.btnJHe.TabIndex = 42;
			this.btnJHe.Text = "へ";
			this.btnJHe.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJHe.TextIdent = "";
			this.btnJHe.TransparentBackground = false;
			this.btnJHe.UnitNo = -1;
			// 
			// btnJNn
			// 
			this.btnJNn.BorderColor = System.Drawing.Color.Empty;
			this.btnJNn.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJNn.DataIdent = "";
			this.btnJNn.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJNn.DropDownMenu = null;
			this.btnJNn.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJNn.Icon = null;
			this.btnJNn.IconDisabled = null;
			this.btnJNn.ImageDisabled = null;
			this.btnJNn.ImageEnabledOFF = null;
			this.btnJNn.ImageEnabledON = null;
			this.btnJNn.Location = new System.Drawing.Point(330, 170);
			this.btnJNn.Name = "btnJNn";
			this.btnJNn.RefreshWindow = null;
			this.btnJNn.Size = new System.Drawing.Size(40, 40);
			this.btnJNn.StopChangeEvent = true;
			this.btnJNn.TabIndex = 41;
			this.btnJNn.Text = "ん";
			this.btnJNn.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJNn.TextIdent = "";
			this.btnJNn.TransparentBackground = false;
			this.btnJNn.UnitNo = -1;
			// 
			// btnJRu
			// 
			this.btnJRu.BorderColor = System.Drawing.Color.Empty;
			this.btnJRu.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJRu.DataIdent = "";
			this.btnJRu.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJRu.DropDownMenu = null;
			this.btnJRu.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJRu.Icon = null;
			this.btnJRu.IconDisabled = null;
			this.btnJRu.ImageDisabled = null;
			this.btnJRu.ImageEnabledOFF = null;
			this.btnJRu.ImageEnabledON = null;
			this.btnJRu.Location = new System.Drawing.Point(330, 130);
			this.btnJRu.Name = "btnJRu";
			this.btnJRu.RefreshWindow = null;
			this.btnJRu.Size = new System.Drawing.Size(40, 40);
			this.btnJRu.StopChangeEvent = true;
			this.btnJRu.TabIndex = 40;
			this.btnJRu.Text = "る";
			this.btnJRu.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJRu.TextIdent = "";
			this.btnJRu.TransparentBackground = false;
			this.btnJRu.UnitNo = -1;
			// 
			// btnJYo
			// 
			this.btnJYo.BorderColor = System.Drawing.Color.Empty;
			this.btnJYo.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJYo.DataIdent = "";
			this.btnJYo.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJYo.DropDownMenu = null;
			this.btnJYo.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJYo.Icon = null;
			this.btnJYo.IconDisabled = null;
			this.btnJYo.ImageDisabled = null;
			this.btnJYo.ImageEnabledOFF = null;
			this.btnJYo.ImageEnabledON = null;
			this.btnJYo.Location = new System.Drawing.Point(330, 90);
			this.btnJYo.Name = "btnJYo";
			this.btnJYo.RefreshWindow = null;
			this.btnJYo.Size = new System.Drawing.Size(40, 40);
			this.btnJYo.StopChangeEvent = true;
			this.btnJYo.TabIndex = 39;
			this.btnJYo.Text = "よ";
			this.btnJYo.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJYo.TextIdent = "";
			this.btnJYo.TransparentBackground = false;
			this.btnJYo.UnitNo = -1;
			// 
			// btnJMu
			// 
			this.btnJMu.BorderColor = System.Drawing.Color.Empty;
			this.btnJMu.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJMu.DataIdent = "";
			this.btnJMu.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJMu.DropDownMenu = null;
			this.btnJMu.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJMu.Icon = null;
			this.btnJMu.IconDisabled = null;
			this.btnJMu.ImageDisabled = null;
			this.btnJMu.ImageEnabledOFF = null;
			this.btnJMu.ImageEnabledON = null;
			this.btnJMu.Location = new System.Drawing.Point(330, 50);
			this.btnJMu.Name = "btnJMu";
			this.btnJMu.RefreshWindow = null;
			this.btnJMu.Size = new System.Drawing.Size(40, 40);
			this.btnJMu.StopChangeEvent = true;
			this.btnJMu.TabIndex = 38;
			this.btnJMu.Text = "む";
			this.btnJMu.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJMu.TextIdent = "";
			this.btnJMu.TransparentBackground = false;
			this.btnJMu.UnitNo = -1;
			// 
			// btnJHu
			// 
			this.btnJHu.BorderColor = System.Drawing.Color.Empty;
			this.btnJHu.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJHu.DataIdent = "";
			this.btnJHu.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJHu.DropDownMenu = null;
			this.btnJHu.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJHu.Icon = null;
			this.btnJHu.IconDisabled = null;
			this.btnJHu.ImageDisabled = null;
			this.btnJHu.ImageEnabledOFF = null;
			this.btnJHu.ImageEnabledON = null;
			this.btnJHu.Location = new System.Drawing.Point(330, 10);
			this.btnJHu.Name = "btnJHu";
			this.btnJHu.RefreshWindow = null;
			this.btnJHu.Size = new System.Drawing.Size(40, 40);
			this.btnJHu.StopChangeEvent = true;
			this.btnJHu.TabIndex = 37;
			this.btnJHu.Text = "ふ";
			this.btnJHu.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJHu.TextIdent = "";
			this.btnJHu.TransparentBackground = false;
			this.btnJHu.UnitNo = -1;
			// 
			// btnJWo
			// 
			this.btnJWo.BorderColor = System.Drawing.Color.Empty;
			this.btnJWo.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJWo.DataIdent = "";
			this.btnJWo.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJWo.DropDownMenu = null;
			this.btnJWo.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJWo.Icon = null;
			this.btnJWo.IconDisabled = null;
			this.btnJWo.ImageDisabled = null;
			this.btnJWo.ImageEnabledOFF = null;
			this.btnJWo.ImageEnabledON = null;
			this.btnJWo.Location = new System.Drawing.Point(290, 170);
			this.btnJWo.Name = "btnJWo";
			this.btnJWo.RefreshWindow = null;
			this.btnJWo.Size = new System.Drawing.Size(40, 40);
			this.btnJWo.StopChangeEvent = true;
			this.btnJWo.TabIndex = 36;
			this.btnJWo.Text = "を";
			this.btnJWo.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJWo.TextIdent = "";
			this.btnJWo.TransparentBackground = false;
			this.btnJWo.UnitNo = -1;
			// 
			// btnJRi
			// 
			this.btnJRi.BorderColor = System.Drawing.Color.Empty;
			this.btnJRi.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJRi.DataIdent = "";
			this.btnJRi.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJRi.DropDownMenu = null;
			this.btnJRi.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJRi.Icon = null;
			this.btnJRi.IconDisabled = null;
			this.btnJRi.ImageDisabled = null;
			this.btnJRi.ImageEnabledOFF = null;
			this.btnJRi.ImageEnabledON = null;
			this.btnJRi.Location = new System.Drawing.Point(290, 130);
			this.btnJRi.Name = "btnJRi";
			this.btnJRi.RefreshWindow = null;
			this.btnJRi.Size = new System.Drawing.Size(40, 40);
			this.btnJRi.StopChangeEvent = true;
			this.btnJRi.TabIndex = 35;
			this.btnJRi.Text = "り";
			this.btnJRi.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJRi.TextIdent = "";
			this.btnJRi.TransparentBackground = false;
			this.btnJRi.UnitNo = -1;
			// 
			// btnJYu
			// 
			this.btnJYu.BorderColor = System.Drawing.Color.Empty;
			this.btnJYu.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJYu.DataIdent = "";
			this.btnJYu.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJYu.DropDownMenu = null;
			this.btnJYu.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJYu.Icon = null;
			this.btnJYu.IconDisabled = null;
			this.btnJYu.ImageDisabled = null;
			this.btnJYu.ImageEnabledOFF = null;
			this.btnJYu.ImageEnabledON = null;
			this.btnJYu.Location = new System.Drawing.Point(290, 90);
			this.btnJYu.Name = "btnJYu";
			this.btnJYu.RefreshWindow = null;
			this.btnJYu.Size = new System.Drawing.Size(40, 40);
			this.btnJYu.StopChangeEvent = true;
			this.btnJYu.TabIndex = 34;
			this.btnJYu.Text = "ゆ";
			this.btnJYu.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJYu.TextIdent = "";
			this.btnJYu.TransparentBackground = false;
			this.btnJYu.UnitNo = -1;
			// 
			// btnJMi
			// 
			this.btnJMi.BorderColor = System.Drawing.Color.Empty;
			this.btnJMi.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJMi.DataIdent = "";
			this.btnJMi.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJMi.DropDownMenu = null;
			this.btnJMi.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJMi.Icon = null;
			this.btnJMi.IconDisabled = null;
			this.btnJMi.ImageDisabled = null;
			this.btnJMi.ImageEnabledOFF = null;
			this.btnJMi.ImageEnabledON = null;
			this.btnJMi.Location = new System.Drawing.Point(290, 50);
			this.btnJMi.Name = "btnJMi";
			this.btnJMi.RefreshWindow = null;
			this.btnJMi.Size = new System.Drawing.Size(40, 40);
			this.btnJMi.StopChangeEvent = true;
			this.btnJMi.TabIndex = 33;
			this.btnJMi.Text = "み";
			this.btnJMi.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJMi.TextIdent = "";
			this.btnJMi.TransparentBackground = false;
			this.btnJMi.UnitNo = -1;
			// 
			// btnJHi
			// 
			this.btnJHi.BorderColor = System.Drawing.Color.Empty;
			this.btnJHi.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJHi.DataIdent = "";
			this.btnJHi.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJHi.DropDownMenu = null;
			this.btnJHi.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJHi.Icon = null;
			this.btnJHi.IconDisabled = null;
			this.btnJHi.ImageDisabled = null;
			this.btnJHi.ImageEnabledOFF = null;
			this.btnJHi.ImageEnabledON = null;
			this.btnJHi.Location = new System.Drawing.Point(290, 10);
			this.btnJHi.Name = "btnJHi";
			this.btnJHi.RefreshWindow = null;
			this.btnJHi.Size = new System.Drawing.Size(40, 40);
			this.btnJHi.StopChangeEvent = true;
			this.btnJHi.TabIndex = 32;
			this.btnJHi.Text = "ひ";
			this.btnJHi.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJHi.TextIdent = "";
			this.btnJHi.TransparentBackground = false;
			this.btnJHi.UnitNo = -1;
			// 
			// btnJWa
			// 
			this.btnJWa.BorderColor = System.Drawing.Color.Empty;
			this.btnJWa.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJWa.DataIdent = "";
			this.btnJWa.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJWa.DropDownMenu = null;
			this.btnJWa.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJWa.Icon = null;
			this.btnJWa.IconDisabled = null;
			this.btnJWa.ImageDisabled = null;
			this.btnJWa.ImageEnabledOFF = null;
			this.btnJWa.ImageEnabledON = null;
			this.btnJWa.Location = new System.Drawing.Point(250, 170);
			this.btnJWa.Name = "btnJWa";
			this.btnJWa.RefreshWindow = null;
			this.btnJWa.Size = new System.Drawing.Size(40, 40);
			this.btnJWa.StopChangeEvent = true;
			this.btnJWa.TabIndex = 31;
			this.btnJWa.Text = "わ";
			this.btnJWa.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJWa.TextIdent = "";
			this.btnJWa.TransparentBackground = false;
			this.btnJWa.UnitNo = -1;
			// 
			// btnJRa
			// 
			this.btnJRa.BorderColor = System.Drawing.Color.Empty;
			this.btnJRa.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJRa.DataIdent = "";
			this.btnJRa.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJRa.DropDownMenu = null;
			this.btnJRa.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJRa.Icon = null;
			this.btnJRa.IconDisabled = null;
			this.btnJRa.ImageDisabled = null;
			this.btnJRa.ImageEnabledOFF = null;
			this.btnJRa.ImageEnabledON = null;
			this.btnJRa.Location = new System.Drawing.Point(250, 130);
			this.btnJRa.Name = "btnJRa";
			this.btnJRa.RefreshWindow = null;
			this.btnJRa.Size = new System.Drawing.Size(40, 40);
			this.btnJRa.StopChangeEvent = true;
			this.btnJRa.TabIndex = 30;
			this.btnJRa.Text = "ら";
			this.btnJRa.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJRa.TextIdent = "";
			this.btnJRa.TransparentBackground = false;
			this.btnJRa.UnitNo = -1;
			// 
			// btnJYa
			// 
			this.btnJYa.BorderColor = System.Drawing.Color.Empty;
			this.btnJYa.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJYa.DataIdent = "";
			this.btnJYa.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJYa.DropDownMenu = null;
			this.btnJYa.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJYa.Icon = null;
			this.btnJYa.IconDisabled = null;
			this.btnJYa.ImageDisabled = null;
			this.btnJYa.ImageEnabledOFF = null;
			this.btnJYa.ImageEnabledON = null;
			this.btnJYa.Location = new System.Drawing.Point(250, 90);
			this.btnJYa.Name = "btnJYa";
			this.btnJYa.RefreshWindow = null;
			this.btnJYa.Size = new System.Drawing.Size(40, 40);
			this.btnJYa.StopChangeEvent = true;
			this.btnJYa.TabIndex = 29;
			this.btnJYa.Text = "や";
			this.btnJYa.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJYa.TextIdent = "";
			this.btnJYa.TransparentBackground = false;
			this.btnJYa.UnitNo = -1;
			// 
			// btnJMa
			// 
			this.btnJMa.BorderColor = System.Drawing.Color.Empty;
			this.btnJMa.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJMa.DataIdent = "";
			this.btnJMa.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJMa.DropDownMenu = null;
			this.btnJMa.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJMa.Icon = null;
			this.btnJMa.IconDisabled = null;
			this.btnJMa.ImageDisabled = null;
			this.btnJMa.ImageEnabledOFF = null;
			this.btnJMa.ImageEnabledON = null;
			this.btnJMa.Location = new System.Drawing.Point(250, 50);
			this.btnJMa.Name = "btnJMa";
			this.btnJMa.RefreshWindow = null;
			this.btnJMa.Size = new System.Drawing.Size(40, 40);
			this.btnJMa.StopChangeEvent = true;
			this.btnJMa.TabIndex = 28;
			this.btnJMa.Text = "ま";
			this.btnJMa.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJMa.TextIdent = "";
			this.btnJMa.TransparentBackground = false;
			this.btnJMa.UnitNo = -1;
			// 
			// btnJHa
			// 
			this.btnJHa.BorderColor = System.Drawing.Color.Empty;
			this.btnJHa.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJHa.DataIdent = "";
			this.btnJHa.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJHa.DropDownMenu = null;
			this.btnJHa.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJHa.Icon = null;
			this.btnJHa.IconDisabled = null;
			this.btnJHa.ImageDisabled = null;
			this.btnJHa.ImageEnabledOFF = null;
			this.btnJHa.ImageEnabledON = null;
			this.btnJHa.Location = new System.Drawing.Point(250, 10);
			this.btnJHa.Name = "btnJHa";
			this.btnJHa.RefreshWindow = null;
			this.btnJHa.Size = new System.Drawing.Size(40, 40);
			this.btnJHa.StopChangeEvent = true;
			this.btnJHa.TabIndex = 27;
			this.btnJHa.Text = "は";
			this.btnJHa.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJHa.TextIdent = "";
			this.btnJHa.TransparentBackground = false;
			this.btnJHa.UnitNo = -1;
			// 
			// btnJNo
			// 
			this.btnJNo.BorderColor = System.Drawing.Color.Empty;
			this.btnJNo.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJNo.DataIdent = "";
			this.btnJNo.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJNo.DropDownMenu = null;
			this.btnJNo.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJNo.Icon = null;
			this.btnJNo.IconDisabled = null;
			this.btnJNo.ImageDisabled = null;
			this.btnJNo.ImageEnabledOFF = null;
			this.btnJNo.ImageEnabledON = null;
			this.btnJNo.Location = new System.Drawing.Point(170, 170);
			this.btnJNo.Name = "btnJNo";
			this.btnJNo.RefreshWindow = null;
			this.btnJNo.Size = new System.Drawing.Size(40, 40);
			this.btnJNo.StopChangeEvent = true;
			this.btnJNo.TabIndex = 26;
			this.btnJNo.Text = "の";
			this.btnJNo.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJNo.TextIdent = "";
			this.btnJNo.TransparentBackground = false;
			this.btnJNo.UnitNo = -1;
			// 
			// btnJTo
			// 
			this.btnJTo.BorderColor = System.Drawing.Color.Empty;
			this.btnJTo.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJTo.DataIdent = "";
			this.btnJTo.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJTo.DropDownMenu = null;
			this.btnJTo.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJTo.Icon = null;
			this.btnJTo.IconDisabled = null;
			this.btnJTo.ImageDisabled = null;
			this.btnJTo.ImageEnabledOFF = null;
			this.btnJTo.ImageEnabledON = null;
			this.btnJTo.Location = new System.Drawing.Point(170, 130);
			this.btnJTo.Name = "btnJTo";
			this.btnJTo.RefreshWindow = null;
			this.btnJTo.Size = new System.Drawing.Size(40, 40);
			this.btnJTo.StopChangeEvent = true;
			this.btnJTo.TabIndex = 25;
			this.btnJTo.Text = "と";
			this.btnJTo.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJTo.TextIdent = "";
			this.btnJTo.TransparentBackground = false;
			this.btnJTo.UnitNo = -1;
			// 
			// btnJSo
			// 
			this.btnJSo.BorderColor = System.Drawing.Color.Empty;
			this.btnJSo.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJSo.DataIdent = "";
			this.btnJSo.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJSo.DropDownMenu = null;
			this.btnJSo.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJSo.Icon = null;
			this.btnJSo.IconDisabled = null;
			this.btnJSo.ImageDisabled = null;
			this.btnJSo.ImageEnabledOFF = null;
			this.btnJSo.ImageEnabledON = null;
			this.btnJSo.Location = new System.Drawing.Point(170, 90);
			this.btnJSo.Name = "btnJSo";
			this.btnJSo.RefreshWindow = null;
			this.btnJSo.Size = new System.Drawing.Size(40, 40);
			this.btnJSo.StopChangeEvent = true;
			this.btnJSo.TabIndex = 24;
			this.btnJSo.Text = "そ";
			this.btnJSo.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJSo.TextIdent = "";
			this.btnJSo.TransparentBackground = false;
			this.btnJSo.UnitNo = -1;
			// 
			// btnJKo
			// 
			this.btnJKo.BorderColor = System.Drawing.Color.Empty;
			this.btnJKo.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJKo.DataIdent = "";
			this.btnJKo.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJKo.DropDownMenu = null;
			this.btnJKo.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJKo.Icon = null;
			this.btnJKo.IconDisabled = null;
			this.btnJKo.ImageDisabled = null;
			this.btnJKo.ImageEnabledOFF = null;
			this.btnJKo.ImageEnabledON = null;
			this.btnJKo.Location = new System.Drawing.Point(170, 50);
			this.btnJKo.Name = "btnJKo";
			this.btnJKo.RefreshWindow = null;
			this.btnJKo.Size = new System.Drawing.Size(40, 40);
			this.btnJKo.StopChangeEvent = true;
			this.btnJKo.TabIndex = 23;
			this.btnJKo.Text = "こ";
			this.btnJKo.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJKo.TextIdent = "";
			this.btnJKo.TransparentBackground = false;
			this.btnJKo.UnitNo = -1;
			// 
			// btnJO
			// 
			this.btnJO.BorderColor = System.Drawing.Color.Empty;
			this.btnJO.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJO.DataIdent = "";
			this.btnJO.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJO.DropDownMenu = null;
			this.btnJO.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJO.Icon = null;
			this.btnJO.IconDisabled = null;
			this.btnJO.ImageDisabled = null;
			this.btnJO.ImageEnabledOFF = null;
			this.btnJO.ImageEnabledON = null;
			this.btnJO.Location = new System.Drawing.Point(170, 10);
			this.btnJO.Name = "btnJO";
			this.btnJO.RefreshWindow = null;
			this.btnJO.Size = new System.Drawing.Size(40, 40);
			this.btnJO.StopChangeEvent = true;
			this.btnJO.TabIndex = 22;
			this.btnJO.Text = "お";
			this.btnJO.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJO.TextIdent = "";
			this.btnJO.TransparentBackground = false;
			this.btnJO.UnitNo = -1;
			// 
			// btnJNe
			// 
			this.btnJNe.BorderColor = System.Drawing.Color.Empty;
			this.btnJNe.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJNe.DataIdent = "";
			this.btnJNe.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJNe.DropDownMenu = null;
			this.btnJNe.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJNe.Icon = null;
			this.btnJNe.IconDisabled = null;
			this.btnJNe.ImageDisabled = null;
			this.btnJNe.ImageEnabledOFF = null;
			this.btnJNe.ImageEnabledON = null;
			this.btnJNe.Location = new System.Drawing.Point(130, 170);
			this.btnJNe.Name = "btnJNe";
			this.btnJNe.RefreshWindow = null;
			this.btnJNe.Size = new System.Drawing.Size(40, 40);
			this.btnJNe.StopChangeEvent = true;
			this.btnJNe.TabIndex = 21;
			this.btnJNe.Text = "ね";
			this.btnJNe.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJNe.TextIdent = "";
			this.btnJNe.TransparentBackground = false;
			this.btnJNe.UnitNo = -1;
			// 
			// btnJTe
			// 
			this.btnJTe.BorderColor = System.Drawing.Color.Empty;
			this.btnJTe.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJTe.DataIdent = "";
			this.btnJTe.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJTe.DropDownMenu = null;
			this.btnJTe.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJTe.Icon = null;
			this.btnJTe.IconDisabled = null;
			this.btnJTe.ImageDisabled = null;
			this.btnJTe.ImageEnabledOFF = null;
			this.btnJTe.ImageEnabledON = null;
			this.btnJTe.Location = new System.Drawing.Point(130, 130);
			this.btnJTe.Name = "btnJTe";
			this.btnJTe.RefreshWindow = null;
			this.btnJTe.Size = new System.Drawing.Size(40, 40);
			this.btnJTe.StopChangeEvent = true;
			this.btnJTe.TabIndex = 20;
			this.btnJTe.Text = "て";
			this.btnJTe.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJTe.TextIdent = "";
			this.btnJTe.TransparentBackground = false;
			this.btnJTe.UnitNo = -1;
			// 
			// btnJSe
			// 
			this.btnJSe.BorderColor = System.Drawing.Color.Empty;
			this.btnJSe.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJSe.DataIdent = "";
			this.btnJSe.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJSe.DropDownMenu = null;
			this.btnJSe.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJSe.Icon = null;
			this.btnJSe.IconDisabled = null;
			this.btnJSe.ImageDisabled = null;
			this.btnJSe.ImageEnabledOFF = null;
			this.btnJSe.ImageEnabledON = null;
			this.btnJSe.Location = new System.Drawing.Point(130, 90);
			this.btnJSe.Name = "btnJSe";
			this.btnJSe.RefreshWindow = null;
			this.btnJSe.Size = new System.Drawing.Size(40, 40);
			this.btnJSe.StopChangeEvent = true;
			this.btnJSe.TabIndex = 19;
			this.btnJSe.Text = "せ";
			this.btnJSe.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJSe.TextIdent = "";
			this.btnJSe.TransparentBackground = false;
			this.btnJSe.UnitNo = -1;
			// 
			// btnJKe
			// 
			this.btnJKe.BorderColor = System.Drawing.Color.Empty;
			this.btnJKe.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJKe.DataIdent = "";
			this.btnJKe.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJKe.DropDownMenu = null;
			this.btnJKe.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJKe.Icon = null;
			this.btnJKe.IconDisabled = null;
			this.btnJKe.ImageDisabled = null;
			this.btnJKe.ImageEnabledOFF = null;
			this.btnJKe.ImageEnabledON = null;
			this.btnJKe.Location = new System.Drawing.Point(130, 50);
			this.btnJKe.Name = "btnJKe";
			this.btnJKe.RefreshWindow = null;
			this.btnJKe.Size = new System.Drawing.Size(40, 40);
			this.btnJKe.StopChangeEvent = true;
			this.btnJKe.TabIndex = 18;
			this.btnJKe.Text = "け";
			this.btnJKe.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJKe.TextIdent = "";
			this.btnJKe.TransparentBackground = false;
			this.btnJKe.UnitNo = -1;
			// 
			// btnJE
			// 
			this.btnJE.BorderColor = System.Drawing.Color.Empty;
			this.btnJE.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJE.DataIdent = "";
			this.btnJE.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJE.DropDownMenu = null;
			this.btnJE.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJE.Icon = null;
			this.btnJE.IconDisabled = null;
			this.btnJE.ImageDisabled = null;
			this.btnJE.ImageEnabledOFF = null;
			this.btnJE.ImageEnabledON = null;
			this.btnJE.Location = new System.Drawing.Point(130, 10);
			this.btnJE.Name = "btnJE";
			this.btnJE.RefreshWindow = null;
			this.btnJE.Size = new System.Drawing.Size(40, 40);
			this.btnJE.StopChangeEvent = true;
			this.btnJE.TabIndex = 17;
			this.btnJE.Text = "え";
			this.btnJE.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJE.TextIdent = "";
			this.btnJE.TransparentBackground = false;
			this.btnJE.UnitNo = -1;
			// 
			// btnJNu
			// 
			this.btnJNu.BorderColor = System.Drawing.Color.Empty;
			this.btnJNu.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJNu.DataIdent = "";
			this.btnJNu.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJNu.DropDownMenu = null;
			this.btnJNu.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJNu.Icon = null;
			this.btnJNu.IconDisabled = null;
			this.btnJNu.ImageDisabled = null;
			this.btnJNu.ImageEnabledOFF = null;
			this.btnJNu.ImageEnabledON = null;
			this.btnJNu.Location = new System.Drawing.Point(90, 170);
			this.btnJNu.Name = "btnJNu";
			this.btnJNu.RefreshWindow = null;
			this.btnJNu.Size = new System.Drawing.Size(40, 40);
			this.btnJNu.StopChangeEvent = true;
			this.btnJNu.TabIndex = 16;
			this.btnJNu.Text = "ぬ";
			this.btnJNu.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJNu.TextIdent = "";
			this.btnJNu.TransparentBackground = false;
			this.btnJNu.UnitNo = -1;
			// 
			// btnJTu
			// 
			this.btnJTu.BorderColor = System.Drawing.Color.Empty;
			this.btnJTu.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJTu.DataIdent = "";
			this.btnJTu.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJTu.DropDownMenu = null;
			this.btnJTu.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJTu.Icon = null;
			this.btnJTu.IconDisabled = null;
			this.btnJTu.ImageDisabled = null;
			this.btnJTu.ImageEnabledOFF = null;
			this.btnJTu.ImageEnabledON = null;
			this.btnJTu.Location = new System.Drawing.Point(90, 130);
			this.btnJTu.Name = "btnJTu";
			this.btnJTu.RefreshWindow = null;
			this.btnJTu.Size = new System.Drawing.Size(40, 40);
			this.btnJTu.StopChangeEvent = true;
			this.btnJTu.TabIndex = 15;
			this.btnJTu.Text = "つ";
			this.btnJTu.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJTu.TextIdent = "";
			this.btnJTu.TransparentBackground = false;
			this.btnJTu.UnitNo = -1;
			// 
			// btnJSu
			// 
			this.btnJSu.BorderColor = System.Drawing.Color.Empty;
			this.btnJSu.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJSu.DataIdent = "";
			this.btnJSu.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJSu.DropDownMenu = null;
			this.btnJSu.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJSu.Icon = null;
			this.btnJSu.IconDisabled = null;
			this.btnJSu.ImageDisabled = null;
			this.btnJSu.ImageEnabledOFF = null;
			this.btnJSu.ImageEnabledON = null;
			this.btnJSu.Location = new System.Drawing.Point(90, 90);
			this.btnJSu.Name = "btnJSu";
			this.btnJSu.RefreshWindow = null;
			this.btnJSu.Size = new System.Drawing.Size(40, 40);
			this.btnJSu.StopChangeEvent = true;
			this.btnJSu.TabIndex = 14;
			this.btnJSu.Text = "す";
			this.btnJSu.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJSu.TextIdent = "";
			this.btnJSu.TransparentBackground = false;
			this.btnJSu.UnitNo = -1;
			// 
			// btnJKu
			// 
			this.btnJKu.BorderColor = System.Drawing.Color.Empty;
			this.btnJKu.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJKu.DataIdent = "";
			this.btnJKu.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJKu.DropDownMenu = null;
			this.btnJKu.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJKu.Icon = null;
			this.btnJKu.IconDisabled = null;
			this.btnJKu.ImageDisabled = null;
			this.btnJKu.ImageEnabledOFF = null;
			this.btnJKu.ImageEnabledON = null;
			this.btnJKu.Location = new System.Drawing.Point(90, 50);
			this.btnJKu.Name = "btnJKu";
			this.btnJKu.RefreshWindow = null;
			this.btnJKu.Size = new System.Drawing.Size(40, 40);
			this.btnJKu.StopChangeEvent = true;
			this.btnJKu.TabIndex = 13;
			this.btnJKu.Text = "く";
			this.btnJKu.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJKu.TextIdent = "";
			this.btnJKu.TransparentBackground = false;
			this.btnJKu.UnitNo = -1;
			// 
			// btnJU
			// 
			this.btnJU.BorderColor = System.Drawing.Color.Empty;
			this.btnJU.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJU.DataIdent = "";
			this.btnJU.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJU.DropDownMenu = null;
			this.btnJU.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJU.Icon = null;
			this.btnJU.IconDisabled = null;
			this.btnJU.ImageDisabled = null;
			this.btnJU.ImageEnabledOFF = null;
			this.btnJU.ImageEnabledON = null;
			this.btnJU.Location = new System.Drawing.Point(90, 10);
			this.btnJU.Name = "btnJU";
			this.btnJU.RefreshWindow = null;
			this.btnJU.Size = new System.Drawing.Size(40, 40);
			this.btnJU.StopChangeEvent = true;
			this.btnJU.TabIndex = 12;
			this.btnJU.Text = "う";
			this.btnJU.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJU.TextIdent = "";
			this.btnJU.TransparentBackground = false;
			this.btnJU.UnitNo = -1;
			// 
			// btnJNi
			// 
			this.btnJNi.BorderColor = System.Drawing.Color.Empty;
			this.btnJNi.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJNi.DataIdent = "";
			this.btnJNi.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJNi.DropDownMenu = null;
			this.btnJNi.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJNi.Icon = null;
			this.btnJNi.IconDisabled = null;
			this.btnJNi.ImageDisabled = null;
			this.btnJNi.ImageEnabledOFF = null;
			this.btnJNi.ImageEnabledON = null;
			this.btnJNi.Location = new System.Drawing.Point(50, 170);
			this.btnJNi.Name = "btnJNi";
			this.btnJNi.RefreshWindow = null;
			this.btnJNi.Size = new System.Drawing.Size(40, 40);
			this.btnJNi.StopChangeEvent = true;
			this.btnJNi.TabIndex = 11;
			this.btnJNi.Text = "に";
			this.btnJNi.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJNi.TextIdent = "";
			this.btnJNi.TransparentBackground = false;
			this.btnJNi.UnitNo = -1;
			// 
			// btnJTi
			// 
			this.btnJTi.BorderColor = System.Drawing.Color.Empty;
			this.btnJTi.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJTi.DataIdent = "";
			this.btnJTi.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJTi.DropDownMenu = null;
			this.btnJTi.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJTi.Icon = null;
			this.btnJTi.IconDisabled = null;
			this.btnJTi.ImageDisabled = null;
			this.btnJTi.ImageEnabledOFF = null;
			this.btnJTi.ImageEnabledON = null;
			this.btnJTi.Location = new System.Drawing.Point(50, 130);
			this.btnJTi.Name = "btnJTi";
			this.btnJTi.RefreshWindow = null;
			this.btnJTi.Size = new System.Drawing.Size(40, 40);
			this.btnJTi.StopChangeEvent = true;
			this.btnJTi.TabIndex = 10;
			this.btnJTi.Text = "ち";
			this.btnJTi.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJTi.TextIdent = "";
			this.btnJTi.TransparentBackground = false;
			this.btnJTi.UnitNo = -1;
			// 
			// btnJSi
			// 
			this.btnJSi.BorderColor = System.Drawing.Color.Empty;
			this.btnJSi.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJSi.DataIdent = "";
			this.btnJSi.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJSi.DropDownMenu = null;
			this.btnJSi.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJSi.Icon = null;
			this.btnJSi.IconDisabled = null;
			this.btnJSi.ImageDisabled = null;
			this.btnJSi.ImageEnabledOFF = null;
			this.btnJSi.ImageEnabledON = null;
			this.btnJSi.Location = new System.Drawing.Point(50, 90);
			this.btnJSi.Name = "btnJSi";
			this.btnJSi.RefreshWindow = null;
			this.btnJSi.Size = new System.Drawing.Size(40, 40);
			this.btnJSi.StopChangeEvent = true;
			this.btnJSi.TabIndex = 9;
			this.btnJSi.Text = "し";
			this.btnJSi.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJSi.TextIdent = "";
			this.btnJSi.TransparentBackground = false;
			this.btnJSi.UnitNo = -1;
			// 
			// btnJKi
			// 
			this.btnJKi.BorderColor = System.Drawing.Color.Empty;
			this.btnJKi.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJKi.DataIdent = "";
			this.btnJKi.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJKi.DropDownMenu = null;
			this.btnJKi.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJKi.Icon = null;
			this.btnJKi.IconDisabled = null;
			this.btnJKi.ImageDisabled = null;
			this.btnJKi.ImageEnabledOFF = null;
			this.btnJKi.ImageEnabledON = null;
			this.btnJKi.Location = new System.Drawing.Point(50, 50);
			this.btnJKi.Name = "btnJKi";
			this.btnJKi.RefreshWindow = null;
			this.btnJKi.Size = new System.Drawing.Size(40, 40);
			this.btnJKi.StopChangeEvent = true;
			this.btnJKi.TabIndex = 8;
			this.btnJKi.Text = "き";
			this.btnJKi.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJKi.TextIdent = "";
			this.btnJKi.TransparentBackground = false;
			this.btnJKi.UnitNo = -1;
			// 
			// btnJI
			// 
			this.btnJI.BorderColor = System.Drawing.Color.Empty;
			this.btnJI.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJI.DataIdent = "";
			this.btnJI.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJI.DropDownMenu = null;
			this.btnJI.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJI.Icon = null;
			this.btnJI.IconDisabled = null;
			this.btnJI.ImageDisabled = null;
			this.btnJI.ImageEnabledOFF = null;
			this.btnJI.ImageEnabledON = null;
			this.btnJI.Location = new System.Drawing.Point(50, 10);
			this.btnJI.Name = "btnJI";
			this.btnJI.RefreshWindow = null;
			this.btnJI.Size = new System.Drawing.Size(40, 40);
			this.btnJI.StopChangeEvent = true;
			this.btnJI.TabIndex = 7;
			this.btnJI.Text = "い";
			this.btnJI.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJI.TextIdent = "";
			this.btnJI.TransparentBackground = false;
			this.btnJI.UnitNo = -1;
			// 
			// btnJNa
			// 
			this.btnJNa.BorderColor = System.Drawing.Color.Empty;
			this.btnJNa.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJNa.DataIdent = "";
			this.btnJNa.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJNa.DropDownMenu = null;
			this.btnJNa.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJNa.Icon = null;
			this.btnJNa.IconDisabled = null;
			this.btnJNa.ImageDisabled = null;
			this.btnJNa.ImageEnabledOFF = null;
			this.btnJNa.ImageEnabledON = null;
			this.btnJNa.Location = new System.Drawing.Point(10, 170);
			this.btnJNa.Name = "btnJNa";
			this.btnJNa.RefreshWindow = null;
			this.btnJNa.Size = new System.Drawing.Size(40, 40);
			this.btnJNa.StopChangeEvent = true;
			this.btnJNa.TabIndex = 6;
			this.btnJNa.Text = "な";
			this.btnJNa.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJNa.TextIdent = "";
			this.btnJNa.TransparentBackground = false;
			this.btnJNa.UnitNo = -1;
			// 
			// btnJTa
			// 
			this.btnJTa.BorderColor = System.Drawing.Color.Empty;
			this.btnJTa.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJTa.DataIdent = "";
			this.btnJTa.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJTa.DropDownMenu = null;
			this.btnJTa.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJTa.Icon = null;
			this.btnJTa.IconDisabled = null;
			this.btnJTa.ImageDisabled = null;
			this.btnJTa.ImageEnabledOFF = null;
			this.btnJTa.ImageEnabledON = null;
			this.btnJTa.Location = new System.Drawing.Point(10, 130);
			this.btnJTa.Name = "btnJTa";
			this.btnJTa.RefreshWindow = null;
			this.btnJTa.Size = new System.Drawing.Size(40, 40);
			this.btnJTa.StopChangeEvent = true;
			this.btnJTa.TabIndex = 5;
			this.btnJTa.Text = "た";
			this.btnJTa.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJTa.TextIdent = "";
			this.btnJTa.TransparentBackground = false;
			this.btnJTa.UnitNo = -1;
			// 
			// btnJSa
			// 
			this.btnJSa.BorderColor = System.Drawing.Color.Empty;
			this.btnJSa.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJSa.DataIdent = "";
			this.btnJSa.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJSa.DropDownMenu = null;
			this.btnJSa.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJSa.Icon = null;
			this.btnJSa.IconDisabled = null;
			this.btnJSa.ImageDisabled = null;
			this.btnJSa.ImageEnabledOFF = null;
			this.btnJSa.ImageEnabledON = null;
			this.btnJSa.Location = new System.Drawing.Point(10, 90);
			this.btnJSa.Name = "btnJSa";
			this.btnJSa.RefreshWindow = null;
			this.btnJSa.Size = new System.Drawing.Size(40, 40);
			this.btnJSa.StopChangeEvent = true;
			this.btnJSa.TabIndex = 4;
			this.btnJSa.Text = "さ";
			this.btnJSa.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJSa.TextIdent = "";
			this.btnJSa.TransparentBackground = false;
			this.btnJSa.UnitNo = -1;
			// 
			// btnJKa
			// 
			this.btnJKa.BorderColor = System.Drawing.Color.Empty;
			this.btnJKa.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJKa.DataIdent = "";
			this.btnJKa.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJKa.DropDownMenu = null;
			this.btnJKa.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJKa.Icon = null;
			this.btnJKa.IconDisabled = null;
			this.btnJKa.ImageDisabled = null;
			this.btnJKa.ImageEnabledOFF = null;
			this.btnJKa.ImageEnabledON = null;
			this.btnJKa.Location = new System.Drawing.Point(10, 50);
			this.btnJKa.Name = "btnJKa";
			this.btnJKa.RefreshWindow = null;
			this.btnJKa.Size = new System.Drawing.Size(40, 40);
			this.btnJKa.StopChangeEvent = true;
			this.btnJKa.TabIndex = 3;
			this.btnJKa.Text = "か";
			this.btnJKa.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJKa.TextIdent = "";
			this.btnJKa.TransparentBackground = false;
			this.btnJKa.UnitNo = -1;
			// 
			// btnJA
			// 
			this.btnJA.BorderColor = System.Drawing.Color.Empty;
			this.btnJA.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnJA.DataIdent = "";
			this.btnJA.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnJA.DropDownMenu = null;
			this.btnJA.Font = new System.Drawing.Font("ＭＳ ゴシック", 12F, System.Drawing.FontStyle.Bold);
			this.btnJA.Icon = null;
			this.btnJA.IconDisabled = null;
			this.btnJA.ImageDisabled = null;
			this.btnJA.ImageEnabledOFF = null;
			this.btnJA.ImageEnabledON = null;
			this.btnJA.Location = new System.Drawing.Point(10, 10);
			this.btnJA.Name = "btnJA";
			this.btnJA.RefreshWindow = null;
			this.btnJA.Size = new System.Drawing.Size(40, 40);
			this.btnJA.StopChangeEvent = true;
			this.btnJA.TabIndex = 2;
			this.btnJA.Text = "あ";
			this.btnJA.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnJA.TextIdent = "";
			this.btnJA.TransparentBackground = false;
			this.btnJA.UnitNo = -1;
			// 
			// skbKeyboard
			// 
			this.skbKeyboard.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
			this.skbKeyboard.Caption = " ";
			this.skbKeyboard.DataIdent = "";
			this.skbKeyboard.DataType = FZ_CustomControl.DATATYPE.None;
			this.skbKeyboard.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
			this.skbKeyboard.ForFileName = false;
			this.skbKeyboard.JapaneseEnabled = true;
			this.skbKeyboard.Location = new System.Drawing.Point(420, 12);
			this.skbKeyboard.MaxLength = 255;
			this.skbKeyboard.MinLength = 0;
			this.skbKeyboard.MultiLine = false;
			this.skbKeyboard.Name = "skbKeyboard";
			this.skbKeyboard.PasswordChar = '\0';
			this.skbKeyboard.ReadOnly = false;
			this.skbKeyboard.RefreshWindow = null;
			this.skbKeyboard.Size = new System.Drawing.Size(334, 20);
			this.skbKeyboard.StopChangeEvent = true;
			this.skbKeyboard.TabIndex = 59;
			this.skbKeyboard.TabStop = false;
			this.skbKeyboard.Text = "softKeyboard21";
			this.skbKeyboard.TextIdent = "";
			this.skbKeyboard.TextIdentCaption = "";
			this.skbKeyboard.TextString = "";
			this.skbKeyboard.TransparentBackground = true;
			this.skbKeyboard.UnitNo = -1;
			this.skbKeyboard.Visible = false;
			// 
			// lblTooLong
			// 
			this.lblTooLong.DataIdent = "";
			this.lblTooLong.DataType = FZ_CustomControl.DATATYPE.None;
			this.lblTooLong.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Bold);
			this.lblTooLong.ForeColor = System.Drawing.Color.Red;
			this.lblTooLong.Location = new System.Drawing.Point(241, 73);
			this.lblTooLong.Name = "lblTooLong";
			this.lblTooLong.PasswordChar = '\0';
			this.lblTooLong.RefreshWindow = null;
			this.lblTooLong.Size = new System.Drawing.Size(508, 19);
			this.lblTooLong.StopChangeEvent = true;
			this.lblTooLong.TabIndex = 58;
			this.lblTooLong.Text = "これ以上文字列を入力することができません。";
			this.lblTooLong.TextAlign = System.Drawing.ContentAlignment.TopRight;
			this.lblTooLong.TextIdent = "";
			this.lblTooLong.TransparentBackground = true;
			this.lblTooLong.UnitNo = -1;
			this.lblTooLong.Visible = false;
			// 
			// btnCancel
			// 
			this.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Bottom;
			this.btnCancel.BorderColor = System.Drawing.Color.Empty;
			this.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnCancel.DataIdent = "";
			this.btnCancel.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnCancel.DropDownMenu = null;
			this.btnCancel.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
			this.btnCancel.Icon = null;
			this.btnCancel.IconDisabled = null;
			this.btnCancel.ImageDisabled = null;
			this.btnCancel.ImageEnabledOFF = null;
			this.btnCancel.ImageEnabledON = null;
			this.btnCancel.Location = new System.Drawing.Point(660, 330);
			this.btnCancel.Name = "btnCancel";
			this.btnCancel.RefreshWindow = null;
			this.btnCancel.Size = new System.Drawing.Size(80, 40);
			this.btnCancel.StopChangeEvent = true;
			this.btnCancel.TabIndex = 57;
			this.btnCancel.Text = "Cancel";
			this.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnCancel.TextIdent = "";
			this.btnCancel.TransparentBackground = false;
			this.btnCancel.UnitNo = -1;
			this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
			// 
			// btnOK
			// 
			this.btnOK.Anchor = System.Windows.Forms.AnchorStyles.Bottom;
			this.btnOK.BorderColor = System.Drawing.Color.Empty;
			this.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.Push;
			this.btnOK.DataIdent = "";
			this.btnOK.DataType = FZ_CustomControl.DATATYPE.None;
			this.btnOK.DropDownMenu = null;
			this.btnOK.Font = new System.Drawing.Font("ＭＳ ゴシック", 10F, System.Drawing.FontStyle.Regular);
			this.btnOK.Icon = null;
			this.btnOK.IconDisabled = null;
			this.btnOK.ImageDisabled = null;
			this.btnOK.ImageEnabledOFF = null;
			this.btnOK.ImageEnabledON = null;
			this.btnOK.Location = new System.Drawing.Point(540, 330);
			this.btnOK.Name = "btnOK";
			this.btnOK.RefreshWindow = null;
			this.btnOK.Size = new System.Drawing.Size(80, 40);
			this.btnOK.StopChangeEvent = true;
			this.btnOK.TabIndex = 56;
			this.btnOK.Text = "OK";
			this.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.btnOK.TextIdent = "";
			this.btnOK.TransparentBackground = false;
			this.btnOK.UnitNo = -1;
			this.btnOK.Click += new System.EventHandler(this.btnOK_Click);
			// 
			// Keyboard
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
			this.AutoScroll = true;
			this.ClientSize = new System.Drawing.Size(760, 387);
			this.ControlBox = false;
			this.Controls.Add(this.skbKeyboard);
			this.Controls.Add(this.lblTooLong);
			this.Controls.Add(this.btnCancel);
			this.Controls.Add(this.btnOK);
			this.Controls.Add(this.txtString);
			this.Controls.Add(this.tabControl);
			this.Name = "Keyboard";
			this.Load += new System.EventHandler(this.Keyboard_Load);
			this.Closed += new System.EventHandler(this.Keyboard_Closed);
			this.Activated += new System.EventHandler(this.Keyboard_Activated);
			this.tabControl.ResumeLayout(false);
			this.tabAlpabet.ResumeLayout(false);
			this.tabSymbol.ResumeLayout(false);
			this.tabJapanese.ResumeLayout(false);
			this.ResumeLayout(false);

		}
	}
}
