using System;
using System.Windows.Forms;
using System.ComponentModel;
using System.Collections;
using System.Drawing;
using System.Reflection;
using System.Drawing.Imaging;

namespace FZ_CustomControl
{
	/// <summary>
	/// 항목의 이미지 또는 문자열, 아이콘등을 표시할 수 있는 컨트롤 입니다.
	/// </summary>
	public class UnitList : ListBase
	{
		public delegate void ItemButtonClickedEventHandler(object sender, ItemButtonClickedEventArgs e);
		public event ItemButtonClickedEventHandler ItemButtonClicked;

		#region declaration

		/// <summary>
		/// Pixels in the key color are drawn as transparent in every image drawn with these
		/// attributes. The default key is magenta.
		/// </summary>
		ImageAttributes imageAttr = new ImageAttributes();
		Color colorTrans = Color.Empty;
		int INDICATOR_WIDTH = 6;
		string indicatorImageNameOFF = "FZ_CustomControl.images.indicate_off.png";
		string indicatorImageNameON = "FZ_CustomControl.images.indicate_on.png";

		private const int ICON_OFFSET		= 5;
		private const int TEXT_OFFSET		= 8;

		private int clickButtonIndex = -1;
		private ImageList		imageList;
		private bool			showLines;
		private bool			showIndicator;
		private ItemCollection	itemList;
		private Color			selectedColor;
		private Color			lineColor;
		private Pen				penLine;
		private Image			itemBackgroundImage;
		private Image			itemSelectedImage;
		private Image			itemIndicatorOFF;
		private Image			itemIndicatorON;

		#endregion

		#region 생성자
		/// <summary>
		/// <see cref="UnitList"/>  클래스의 새 인스턴스를 초기화 합니다. 
		/// </summary>
		public UnitList()
		{
			this.ShowScrollbar	= true;
			this.ForeColor		= SystemColors.ControlText;
			this.LineColor		= SystemColors.ControlText;
			this.BackColor		= SystemColors.Window;
			this.SelectedColor	= Color.FromArgb(186, 241, 227);
			this.showLines		= true;
			this.showIndicator	= false;
			this.Width = 100;
			this.Height = 100;
			// This is set after Width and Height so a fixed row height is not clipped by an unset
			// control height.
			this.ItemHeight		= 47;
			
			// The BaseItems getter may already have built the collection during the base
			// constructor's resize, so a second one is not created.
			if(this.itemList == null)
				this.itemList = new ItemCollection(this);
			if(this.indicatorImageNameOFF != null)
				this.itemIndicatorOFF = this.GetManifestResourceImage(this.indicatorImageNameOFF);
			if(this.indicatorImageNameON != null)
				this.itemIndicatorON = this.GetManifestResourceImage(this.indicatorImageNameON);
			
			imageAttr.SetColorKey(GetTransparentColor(), GetTransparentColor());
		}

		#endregion

		#region 속성

		/// <summary>
		///  <see cref="UnitList"/> 의 모든 항목 개체식 컬렉션을 가져옵니다.
		/// </summary>
		public ItemCollection Items
		{
			get { return this.itemList; }
		}
	
		/// <summary>
		/// 항목의 선택된 색상을 설정 합니다.
		/// </summary>
		public Color SelectedColor
		{
			get { return this.selectedColor; }
			set 
			{ 
				this.selectedColor = value; 
				this.Invalidate();
			}
		}
		/// <summary>
		/// 줄의 색상을 설정합니다.
		/// </summary>
		public Color LineColor
		{
			get { return lineColor; }
			set 
			{
				if(lineColor != value)
				{
					this.lineColor = value;
					if(this.penLine != null) this.penLine.Dispose();
					this.penLine = new Pen(value);
					this.Invalidate();
				}
			}
		}
		/// <summary>
		/// 줄의 (희미한 선)을 표시여부 값을 가져오거나 설정합니다.
		/// </summary>
		[EditorBrowsable(EditorBrowsableState.Advanced)]
		public bool ShowLines
		{
			get { return showLines; }
			set 
			{
				this.showLines = value;
				this.Invalidate();
			}
		}
		/// <summary>
		/// 항목별로 인디케이터의 표시 여부 값을 가져오거나 설정합니다. 
		/// </summary>
		public bool ShowIndicator
		{
			get { return showIndicator; }
			set 
			{
				this.showIndicator = value;
				this.Invalidate();
			}
		}
		/// <summary>
		/// <see cref="UnitList"/>  항목의 배경 이미지를 가져오거나 설정합니다.
		/// </summary>
		[EditorBrowsable(EditorBrowsableState.Advanced)]
		public Image ItemBackgroundImage
		{
			get { return itemBackgroundImage; }
			set { itemBackgroundImage = value; }
		}
		/// <summary>
		/// <see cref="UnitList"/> 항목 선택 배경 이미지를 가져오거나 설정합니다.
		/// </summary>
		[EditorBrowsable(EditorBrowsableState.Advanced)]
		public Image ItemSelectedImage
		{
			get { return itemSelectedImage; }
			set { itemSelectedImage = value; }
		}
		/// <summary>
		/// <see cref="UnitList"/>  옆에 표시할 이미지 목록이 포함 되어 있을 <see cref="ImageList"/> 를 가져오거나 설정 합니다. 
		/// 목록의 항목을 이미지를 표시할 수도 있습니다.
		/// </summary>
		public System.Windows.Forms.ImageList ImageList
		{
			get { return this.imageList; }
			set 
			{ 
				this.imageList = value; 
				foreach(UnitListItem item in this.Items)
				{
					// Each item keeps its own reference to the image list, so every current item
					// is pointed at the new list.
					item.imageList = imageList;
				}
				if(imageList != null)
				{
					// Rows only grow here, to fit the icon plus 2 pixels. With 32-pixel icons and
					// rows of 47, the height stays 47.
					this.ItemHeight = Math.Max(imageList.ImageSize.Height+2, this.ItemHeight);
				}
				else
				{
					this.ItemHeight = Math.Max(this.GetItemHeight(), this.ItemHeight);
				}
			}
		}
		/// <summary>
		/// 개체가 항목을 포함 하는 목록 검색 합니다.
		/// </summary>
		[EditorBrowsable(EditorBrowsableState.Never)]
		protected override IList BaseItems
		{
			get
			{
				// The base constructor reaches this through RefreshItems before this class's
				// constructor body has run, so the collection is created lazily.
				if(this.itemList == null) this.itemList = new ItemCollection(this);
				return (IList)this.itemList;
			}
		}
		
		#endregion
	
		#region 함수

		/// <summary>
		/// List 항목을 추가합니다.
		/// </summary>
		/// <param name="item"></param>
		/// <returns></returns>
		private UnitListItem AddItem(UnitListItem item) 
		{
			this.itemList.Add(item);
			this.Invalidate();
			return item;
		}

		/// <summary>
		/// 테스트 사각형을 산출합니다.
		/// </summary>
		/// <param name="gx"></param>
		/// <param name="rc"></param>
		/// <param name="text"></param>
		/// <param name="font"></param>
		/// <returns></returns>
		private Rectangle CalcTextArea(System.Drawing.Graphics gx, Rectangle rc, string text, Font font)
		{
			SizeF szText = gx.MeasureString(text, font);
			return new Rectangle(rc.X, 
				rc.Y+(rc.Height-(int)szText.Height)/2, 
				rc.Width, 
				(int)szText.Height);
		}
		/// <summary>
		/// 투명하게 처리할 색을 구한다.
		/// </summary>
		/// <returns></returns>
		private Color GetTransparentColor()
		{
			if(colorTrans.IsEmpty)
			{
				return Color.FromArgb(255,0,255);
			}
			return colorTrans;
		}
		/// <summary>
		/// 텍스트 아이템의 높이를 반환한다
		/// </summary>
		/// <returns></returns>
		private int GetItemHeight()
		{
			int height;
			
			using(Graphics gx = CreateGraphics())
			{
				// The height of one measured line of the control font is used as the floor for a
				// text row.
				height = Math.Max((int)gx.MeasureString(@"A", this.Font).Height, this.ItemHeight);
			}

			return height;
		}
		/// <summary>
		/// 이미지 파일을 읽어 들여서 반환한다.
		/// </summary>
		/// <param name="name"></param>
		/// <returns></returns>
		private Image GetManifestResourceImage(string name)
		{
			Bitmap bmpImg = null;
			
			try
			{
				Assembly a = Assembly.GetExecutingAssembly();
				System.IO.Stream stm = a.GetManifestResourceStream(name);
				bmpImg = new Bitmap(stm);
			}

			catch{}
			return bmpImg;
		}

		/// <summary>
		/// 지정된 항목의 정보 값을 반환합니다.
		/// </summary>
		[EditorBrowsable(EditorBrowsableState.Advanced)]
		protected override object ItemHitTest(int index, Rectangle itemRect, Point point)
		{
			index = Math.Max(index, 0);

			UnitListItem itemTemp;

			if(index > -1 && index < this.itemList.Count)
			{
				itemTemp = itemList[index] as UnitListItem;
			}
			else
			{
				return null;
			}
			Rectangle rt = Rectangle.Empty;

			if(itemTemp.ImageIndex > -1 && imageList != null && itemTemp.ImageIndex < imageList.Images.Count)
			{
				Image img = this.imageList.Images[itemTemp.ImageIndex] as Image;
				if(img != null)
				{
					int offset = ICON_OFFSET;
					// This must match where OnDrawItem puts the icon: it is centered vertically,
					// and shifted right by the indicator width when the indicator is shown.
					int nTop = (itemRect.Height - img.Height)/2;
			    
					if(this.showIndicator)
						offset = ICON_OFFSET + INDICATOR_WIDTH;

					rt = new Rectangle(itemRect.X + offset, 
						itemRect.Y + nTop,
						img.Width, 
						img.Height);
				}
				img.Dispose();
			}

			// The pressed state is stored on the item so OnDrawItem draws the icon shifted. It is
			// cleared on mouse-up.
			itemTemp.ButtonState = rt.Contains(point.X, point.Y);

			if(itemTemp.ButtonState )
				clickButtonIndex = index;

			return null;
		}
		
		/// <summary>
		/// 사용자 그리기 이벤트가 발생하면 호출하도록 합니다.
		/// </summary>
		/// <param name="e">이벤트 인수에 대한 <see cref="DrawItemEventArgs"/> </param>
		[EditorBrowsable(EditorBrowsableState.Advanced)]
		protected override void OnDrawItem(DrawItemEventArgs e) 
		{
			try
			{
				Brush brushFore;
				System.Drawing.Rectangle rect = new Rectangle(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height);

				UnitListItem itemTemp;

				if(e.Index > -1 && e.Index < itemList.Count)
				{
					itemTemp = itemList[e.Index] as UnitListItem;
				}
				else
				{
					return;
				}
				Color backColor;
				Image backImage;

				if(e.State == DrawItemState.Selected)
				{
					backColor = this.SelectedColor;
					backImage = this.ItemSelectedImage;
					brushFore = new SolidBrush(itemTemp.ForeColor);
				}
				else
				{	
					backColor = this.BackColor;
					brushFore = new SolidBrush(itemTemp.ForeColor);
					backImage = this.ItemBackgroundImage;
				}

				if(backImage == null)
				{
					e.DrawBackground(backColor);
				}
				else
				{
					e.Graphics.DrawImage(backImage, rect, 0, 0, backImage.Width, backImage.Height, GraphicsUnit.Pixel, imageAttr);
				}

				if(this.showIndicator)
				{
					Image imgIndicator;

					if(itemTemp.Indicator)
						imgIndicator = this.itemIndicatorON;
					else
						imgIndicator = this.itemIndicatorOFF;
					
					if(imgIndicator != null)
					{
						// The indicator takes a fixed strip at the left edge. The row content then
						// moves right by its width.
						Rectangle rc = new Rectangle(0, rect.Y + 1, INDICATOR_WIDTH, rect.Height - 1);
						e.Graphics.DrawImage(imgIndicator, rc, 0, 0, imgIndicator.Width, imgIndicator.Height, GraphicsUnit.Pixel, imageAttr); 
					}
					rect.X += INDICATOR_WIDTH;
				}

				rect.X += ICON_OFFSET;
					
				if(itemTemp.ImageIndex > -1 && imageList != null && itemTemp.ImageIndex < imageList.Images.Count)
				{
					Image img = this.imageList.Images[itemTemp.ImageIndex] as Image;

					if(img != null)
					{
						int nTop = (rect.Height - img.Height)/2;
						Rectangle rectIcon = new Rectangle(rect.X, rect.Y + nTop,
							img.Width, img.Height);
						Brush brush = new SolidBrush(Color.DimGray);
						// A gray block 2 pixels down and to the right acts as the button's shadow.
						// When pressed, the icon is moved onto it.
						e.Graphics.FillRectangle(brush, rectIcon.X+2, rectIcon.Y+2, rectIcon.Width, rectIcon.Height);

						brush.Dispose();

						if(itemTemp.ButtonState)
							rectIcon.Offset(2, 2);

						e.Graphics.DrawImage(img, rectIcon, 0, 0, img.Width, img.Height, GraphicsUnit.Pixel, imageAttr);
					
						rect.X += img.Width+TEXT_OFFSET;
					}
					img.Dispose();
				}
				// The title is centered in the top half of the row, and the subtitle in the bottom
				// half.
				Rectangle rectText = new Rectangle(rect.X, rect.Y, rect.Width , rect.Height/2);
				Rectangle rt2 = CalcTextArea(e.Graphics, rectText , itemTemp.Text, itemTemp.Font);
				e.Graphics.DrawString(itemTemp.Text, itemTemp.Font, brushFore , rt2);
				Brush brush2 = new SolidBrush(itemTemp.SubtextColor);
				Rectangle rectSub = new Rectangle(rect.X, rect.Y+rectText.Height , rect.Width , rect.Height-rectText.Height);
				rt2 = CalcTextArea(e.Graphics, rectSub , itemTemp.SubText, itemTemp.SubtextFont);
				e.Graphics.DrawString(itemTemp.SubText, itemTemp.SubtextFont, brush2 , rt2);
				brush2.Dispose();
				
				if(brushFore != null)
					brushFore.Dispose();

				// The separator is drawn along the row's bottom edge, which is the first pixel of
				// the next row.
				if(this.showLines)
					e.Graphics.DrawLine(this.penLine, 0, e.Bounds.Bottom, e.Bounds.Width, e.Bounds.Bottom);

				base.OnDrawItem(e);
			}catch(OutOfMemoryException ex){
				SharedClass.ExceptionOutOfMemory(ex);
			}
		}
		/// <summary>
		/// <see cref="OnMouseDown"/> 이벤트를 발생 시킵니다.
		/// </summary>
		/// <param name="e"></param>
		[EditorBrowsable(EditorBrowsableState.Advanced)]
		protected override void OnMouseDown(MouseEventArgs e)
		{
			if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) 
			{
				return;
			}
			// The press is cleared on each left press. ItemHitTest, reached from the base handler,
			// sets it again only if the icon was hit.
			this.clickButtonIndex = -1;
			base.OnMouseDown (e);
		}
		/// <summary>
		/// <see cref="OnMouseUp"/> 이벤트를 발생 시킵니다.
		/// </summary>
		/// <param name="e"></param>
		protected override void OnMouseUp(MouseEventArgs e)
		{
			if (!SharedClass.verifyMouseButtons(e, MouseButtons.Left)) 
			{
				return;
			}

			// The button event fires on release, whether or not the pointer is still over the
			// icon.
			if(clickButtonIndex != -1 && clickButtonIndex < this.itemList.Count)
			{
				UnitListItem item = this.itemList[clickButtonIndex] as UnitListItem;
				item.ButtonState = false;
				this.PaintItem(clickButtonIndex);
				this.OnItemButtonClicked(new ItemButtonClickedEventArgs(clickButtonIndex));
				clickButtonIndex = -1;
			}
			
			base.OnMouseUp (e);
		}
		/// <summary>
		/// <see cref="UnitList.ItemButtonClicked"/> 이벤트를 발생시킵니다.
		/// </summary>
		/// <param name="e"></param>
		protected virtual void OnItemButtonClicked(ItemButtonClickedEventArgs e)
		{
			if(this.ItemButtonClicked !=null)
			{
				this.ItemButtonClicked(this, e);
			}
		}
		#endregion

	#region ItemCollection 클래스

		/// <summary>
		/// <see cref="UnitList" /> 의 항목 개체 컬렉션 입니다.
		/// </summary>
		public class ItemCollection : System.Collections.CollectionBase
		{
			UnitList parent;

			internal ItemCollection(UnitList parent)
			{
				this.parent = parent;
			}

			/// <summary>
			/// 지정 위치에 있는 개체 반환합니다.
			/// </summary>
			public UnitListItem this[int index] 
			{
				get { return (UnitListItem)List[index]; }
				set { List[index] = value; }
			}

			/// <summary>
			/// 리스트에 새로운 항목을 추가합니다.
			/// </summary>
			/// <param name="value"></param>
			/// <returns></returns>
			public int Add(UnitListItem value)
			{
				// Unset fonts and colors take the list's values at the moment of adding. Later
				// changes to the list are not passed on.
				if(value.Font == null)
					value.Font = parent.Font;
				if(value.SubtextFont == null)
					value.SubtextFont = parent.Font;
				if(value.ForeColor == Color.Empty)
					value.ForeColor = parent.ForeColor;
				if(value.SubtextColor == Color.Empty)
					value.SubtextColor = parent.ForeColor;

				value.Parent = parent;
				value.imageList = this.parent.imageList;
				
				int result = List.Add(value);

				if (parent != null) 
					parent.RefreshItems();
				
				return result;
			}

			/// <summary>
			/// 리스트에 새로운 항목을 추가합니다.
			/// </summary>
			/// <param name="value"></param>
			/// <returns></returns>
			public UnitListItem Add(string value) 
			{
				UnitListItem item = new UnitListItem(value);

				if (item.Font == null) 
					item.Font = parent.Font;
				if (item.SubtextFont == null) 
					item.SubtextFont = parent.Font;
				if (item.ForeColor == Color.Empty) 
					item.ForeColor = parent.ForeColor;
				if (item.SubtextColor == Color.Empty) 
					item.SubtextColor = parent.ForeColor;

				item.Parent = parent;
				item.imageList = parent.imageList;

				// The new item is not in the list yet, so this check passes unless Equals has been
				// overridden on the item.
				if (!List.Contains(item)) 
				{
					List.Add(item);
				}

				if (parent != null) 
					parent.RefreshItems();

				return(item);
			}

			/// <summary>
			/// 리스트에 새로운 항목을 추가합니다.
			/// </summary>
			/// <param name="value"></param>
			/// <param name="subtext"></param>
			/// <returns></returns>
			public UnitListItem Add(string value, string subtext) 
			{
				UnitListItem item = new UnitListItem(value, subtext);

				if (item.Font == null) 
					item.Font = parent.Font;
				if (item.SubtextFont == null) 
					item.SubtextFont = parent.Font;
				if (item.ForeColor == Color.Empty) 
					item.ForeColor = parent.ForeColor;
				if (item.SubtextColor == Color.Empty) 
					item.SubtextColor = parent.ForeColor;

				item.Parent = parent;
				item.imageList = parent.imageList;

				if (!List.Contains(item)) 
				{
					List.Add(item);
				}

				if (parent != null) 
					parent.RefreshItems();

				return ( item);
			}

			/// <summary>
			/// 리스트로부터 항목을 제거합니다.
			/// </summary>
			/// <param name="value"></param>
			public void Remove(UnitListItem value) 
			{
				List.Remove(value);
				
				if (parent != null) 
				{
					// Any removal clears the selection, because indices after the removed row
					// shift down by one.
					parent.SelectedIndex = -1;
					parent.RefreshItems();
				}
			}

			/// <summary>
			/// 리스트로부터 항목을 제거합니다.
			/// </summary>
			/// <param name="index"></param>
			public void RemoveAt(int index) 
			{
				List.RemoveAt(index);

				if (parent != null) 
				{
					parent.SelectedIndex = -1;
					parent.RefreshItems();
				}
			}

			/// <summary>
			/// 리스트에서 지정된 인덱스 위치에 항목을 추가합니다.
			/// </summary>
			/// <param name="index"></param>
			/// <param name="value"></param>
			public void Insert(int index, UnitListItem value) 
			{
				// Unlike Add, Insert does not fill in colors or Parent.
				if(value.Font == null)
					value.Font = parent.Font;
				if(value.SubtextFont == null)
					value.SubtextFont = parent.Font;
				value.imageList = parent.imageList;
				List.Insert(index, value);
				
				if (parent != null) 
					parent.RefreshItems();
			}
			/// <summary>
			/// 리스트가 지정된 항목을 포함하고 있는지 여부를 확인합니다.
			/// </summary>
			/// <param name="value"></param>
			/// <returns></returns>
			public bool Contains(UnitListItem value) 
			{
				return(List.Contains(value));
			}

			/// <summary>
			/// 컬렉션내의 모든 항목을 제거합니다.
			/// </summary>
			public new void Clear() 
			{
				base.Clear();

				if (parent != null) 
					parent.RefreshItems();
			}

			/// <summary>
			/// 지정된 항목을 향한 리스트 인덱스를 반환합니다.
			/// </summary>
			/// <param name="value"></param>
			/// <returns></returns>
			public int IndexOf(UnitListItem value) 
			{
				return(List.IndexOf(value));
			}
		}
	#endregion
	}
}
