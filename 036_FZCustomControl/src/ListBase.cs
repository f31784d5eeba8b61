using System;
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using System.Runtime.CompilerServices;
namespace FZ_CustomControl
{
	/// <summary>
	/// 기본 목록 개체
	/// </summary>
	public abstract class ListBase : ControlBase
	{
		#region declaration
		private DrawItemEventHandler		drawItemHandler;
		private EventHandler				selectedIndexChangedHandler;
		private EventHandler				gcCalledHandler;
		const int SCROLL_WIDTH = 19;
		/// <summary>
		/// A value below zero turns off the forced collection in the scroll handler. At 100 a
		/// collection runs on the 101st scroll change.
		/// </summary>
		private int gcCount = 100;
		private IList listItems;
		private VScrollBar vScroll;
		private int prevSelection;
		private bool bStopDrawing;
		private int nowGcCount;
		private int topIndex;
		private int  itemWidth;
		private int itemHeight = 12;
		/// <summary>
		/// -1 means no row is selected. ChangeSelection folds any out-of-range value back to -1.
		/// </summary>
		private int selectedIndex = -1;
		private bool showScrollbar;
		private bool noIntegralHeight;
		private Pen penBorder;
		private Color borderColor = SystemColors.ControlDark;
		private Image backgroundImage;

		/// <summary>
		/// 목록 항목의 높이가정의 된 ListBox 항목 또는 결합 목록 항목의 높이 사용자 그리기 실행됩니다.
		/// </summary>
		public event DrawItemEventHandler		DrawItem
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				drawItemHandler += value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				drawItemHandler -= value;
			}
		}
		/// <summary>
		/// <see cref="SelectedIndex"/>  속성 값이 변경 되었을 때 발생 합니다.
		/// </summary>
		public event EventHandler				SelectedIndexChanged
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				selectedIndexChangedHandler += value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				selectedIndexChangedHandler -= value;
			}
		}
		/// <summary>
		/// <see cref="GCCount"/> 횟수에 도달하여 <see cref="System.GC.Collect()"/>  함수가 호출 되었을 때 발생 합니다.
		/// </summary>
		public event EventHandler				GCCalled
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				gcCalledHandler += value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				gcCalledHandler -= value;
			}
		}
		#endregion

		#region 생성자

		/// <summary>
		/// <see cref="ListBase"/>  클래스의 새 인스턴스를 생성합니다.
		/// </summary>
		public ListBase()
		{
			// The double buffer is turned on first, because GxOff and SwapBuffers below are the
			// targets of all row painting.
			this.DoubleBufferEnabled = true;
			this.listItems			= new ArrayList();
			this.vScroll			= new VScrollBar();
			this.vScroll.Hide();
			this.vScroll.Value		= 0;
			this.vScroll.ValueChanged += new EventHandler(this.vScrollcroll_ValueChanged);
			this.backgroundImage	= null;
			
			// The scroll bar is a child of the list. RefreshItems places it along the right edge,
			// SCROLL_WIDTH pixels wide.
			this.Controls.Add(vScroll);
			this.vScroll.Width		= SCROLL_WIDTH;
			this.itemWidth			= this.Width;
			this.noIntegralHeight	= true;
			this.BackColor			= SystemColors.Window;
			this.BorderColor		= SystemColors.ControlDark;
		
			this.topIndex			= 0;
			this.vScroll.Minimum	= 0;
			this.penBorder			= new Pen(Color.Black);
		}

		#endregion

		#region 속성 
		[EditorBrowsable(EditorBrowsableState.Advanced)]
		/// <summary>
		/// 자동으로 가비지 컬렉터가 호출 할 수 를 가져오거나 설정합니다.
		/// </summary>
		public int GCCount
		{
			get { return gcCount; }
			set { gcCount = value; }
		}
		/// <summary>
		/// 스크롤 바를 표시할지 여부를 가져오거나 설정합니다.
		/// </summary>
		[EditorBrowsable(EditorBrowsableState.Advanced)]
		public bool ShowScrollbar
		{
			get { return showScrollbar; }
			set
			{
				if(showScrollbar != value)
				{
					this.showScrollbar		= value;
					this.vScroll.Visible	= this.showScrollbar;
					// Passing null is allowed here only because OnResize ignores its argument and
					// just calls RefreshItems.
					this.OnResize(null);
				}
			}
		}
		/// <summary>
		/// 줄 높이가 결정되는지 여부를 수정합니다 <see cref="ItemHeight"/>. 
		/// </summary>
		[EditorBrowsable(EditorBrowsableState.Advanced)]
		public bool NoIntegralHeight
		{

			get { return noIntegralHeight; }
			set
			{
				if(noIntegralHeight != value)
				{
					noIntegralHeight = value;
					this.OnResize(null);
				}
			}
		}
		
		/// <summary>
		/// 뷰의 맨 위로 올라갈 항목의 인덱스를 가져오거나 설정 합니다.
		/// </summary>
		public int TopIndex
		{
			get { return topIndex; }
			set 
			{
				this.topIndex = value;
				// The value is clamped to the scroll range, so with 10 items a request for 50
				// becomes 9 and a request for -3 becomes 0.
				this.topIndex = Math.Min(this.topIndex, vScroll.Maximum);
				this.topIndex = Math.Max(this.topIndex, vScroll.Minimum);
				this.vScroll.Value		= this.topIndex;
				Invalidate();
			}
		}
		/// <summary>
		/// 컬렉션을 항목은 기본 개체에 인덱스로 리스트 항목을 검색하고 설정합니다.
		/// </summary>
		[EditorBrowsable(EditorBrowsableState.Advanced)]
		protected virtual IList BaseItems
		{
			get { return listItems; }
		}
		/// <summary>
		/// 실제 화면에 표시 되는 항목의 너비를 가져옵니다.
		/// </summary>
		[EditorBrowsable(EditorBrowsableState.Advanced)]
		protected virtual int ItemWidth
		{
			get { return this.itemWidth; }
		}
		/// <summary>
		/// 목록의 각 항목의 높이를 가져오거나 설정합니다.
		/// 항목 높이에 의하여 <see cref="TopIndex"/> 및 <see cref="DrawCount"/> 속성 값의 계산이 이루어 집니다.
		/// </summary>
		public virtual int ItemHeight
		{
			get { return this.itemHeight; }
			set
			{
				// When integral height is on, a row can be no taller than the control. With Height
				// 40, a request for 47 gives 40.
				if(noIntegralHeight)
				{
					this.itemHeight = value;
				}
				else
				{
					this.itemHeight = Math.Min(value, Height);
				}
			}
		}

		/// <summary>
		///  항목에 대한 0부터 시작하는 인덱스를 가져오거나 설정합니다.
		/// </summary>
		/// <remarks>
		///  <list type="bullet">
		///		<item>
		///			<term>값이 <c>-1</c>  경우 선택된 항목이 없음을 뜻 합니다. </term>
		///		</item>
		///		<item>
		///			<term>속성이  설정 되었을 때 <see cref="SelectedIndexChanged"/> 이벤트가 발생 합니다.</term>
		///		</item>
		///	</list>
		/// </remarks> 
		public int SelectedIndex
		{
			get { return selectedIndex; }
			set
			{
				// The event fires only when the value really changes. The control still takes
				// focus on every set.
				if(this.selectedIndex != value)
				{
					this.ChangeSelection(value);
					this.OnSelectedIndexChanged(EventArgs.Empty);
				}
				if(!this.Focused)
					this.Focus();
			}
		}
		/// <summary>
		/// 외곽 테두리의 색상을 가져오거나 설정합니다.
		/// </summary>
		public Color BorderColor
		{
			get { return this.borderColor; }
			set
			{
				if(this.borderColor != value)
				{
					this.borderColor = value;
					this.penBorder.Color = this.borderColor;
				}
				Invalidate();
			}
		}
		/// <summary>
		/// 뷰의 투명 여부를 가져오거나 설정합니다.
		/// </summary>
		[EditorBrowsable(EditorBrowsableState.Advanced)]
		public override bool TransparentBackground 
		{
			get
			{
				return base.TransparentBackground;
			}
			set
			{
				base.TransparentBackground = value;
			}
		}

		#endregion

		#region 함수
		/// <summary>
		///  <see cref="SelectedIndexChanged"/>  이벤트가 발생 되면 호출 됩니다.
		/// </summary>
		/// <param name="e"></param>
		protected virtual void OnSelectedIndexChanged(EventArgs e) 
		{
			if (this.selectedIndexChangedHandler != null) 
			{
				this.selectedIndexChangedHandler(this, e);
			}
		}
		/// <summary>
		///  <see cref="DrawItem"/> 이벤트가 발생 되면 호출 됩니다.
		/// </summary>
		/// <param name="e"></param>
		protected virtual void OnDrawItem(DrawItemEventArgs e) 
		{
			if (this.drawItemHandler != null) 
			{
				this.drawItemHandler(this, e);
			}
		}
		/// <summary>
		/// 지정된 위치의 항목 값을 반환합니다.
		/// </summary>
		/// <param name="selectedIndex"> 후보 리스트의 인덱스값 </param>
		/// <param name="rect">항목 영역</param>
		/// <param name="point">검사할 좌표값</param>
		/// <returns>항목의 존재 여부를 나타내는 값을 반환 합니다. </returns>
		[EditorBrowsable(EditorBrowsableState.Advanced)]
		protected virtual object ItemHitTest(int selectedIndex, Rectangle rect, Point point)
		{
			return null;
		}
		/// <summary>
		/// <see cref="OnGotFocus" />  이벤트를 발생 시킵니다.
		/// </summary>
		/// <param name="e"></param>
		[EditorBrowsable(EditorBrowsableState.Advanced)]
		protected override void OnGotFocus(EventArgs e)
		{
			this.vScroll.Invalidate();
			base.OnGotFocus (e);
		}
		/// <summary>
		/// 크기가 변경되면 항목들을 다시 그립니다.
		/// </summary>
		/// <param name="e"></param>
		[EditorBrowsable(EditorBrowsableState.Advanced)]
		protected override void OnResize(EventArgs e)
		{
			this.RefreshItems();
		}
		/// <summary>
		/// <see cref="OnPaintBackground" /> 이벤트를 발생 시킵니다.
		/// 이 함수는 배경을 이미지로 사용하기 위하여 작성된것이므로
		/// <see cref="Control.OnPaintBackground(System.Windows.Forms.PaintEventArgs)"/> 를 호출하지 않습니다.
		/// </summary>
		/// <param name="e"></param>
		[EditorBrowsable(EditorBrowsableState.Advanced)]
		protected override void OnPaintBackground(PaintEventArgs e)
		{
		}
		/// <summary>
		/// <see cref="OnMouseDown" /> 이벤트를 발생 시킵니다.
		/// </summary>
		/// <param name="e"></param>
		[EditorBrowsable(EditorBrowsableState.Advanced)]
		protected override void OnMouseDown(MouseEventArgs e)
		{
			base.OnMouseDown(e);
			// The row comes from the scroll position plus whole rows down from the top. With Value
			// 3, y 100 and rows 47 high, this gives row 3 + 2 = 5. A click below the last item
			// returns before the selection changes.
			int index = Math.Max(0, vScroll.Value) + e.Y / ItemHeight;

			this.prevSelection = this.selectedIndex;
			if (index >= BaseItems.Count)
				return;

			int IndexY = index - this.topIndex;
    
			Rectangle itemRect = new Rectangle(0, IndexY * itemHeight, this.itemWidth, itemHeight);
			// The hit test runs before the selection changes. A subclass can use it to record a
			// press on an icon inside the row.
			this.ItemHitTest(index, itemRect, new Point(e.X, e.Y));
			// No SelectedIndexChanged is raised here. OnMouseUp raises it by comparing
			// prevSelection, so a press and its release count as a single change.
			this.ChangeSelection(index);

			if(ScrollIsNeeded(this.selectedIndex))
				EnsureVisible(this.selectedIndex);
			
			if(!this.Focused)
				this.Focus();
		}
		/// <summary>
		/// <see cref="OnMouseUp"/> 이벤트를 발생 시킵니다.
		/// </summary>
		/// <param name="e"></param>
		[EditorBrowsable(EditorBrowsableState.Advanced)]
		protected override void OnMouseUp(MouseEventArgs e)
		{
			base.OnMouseUp(e);

			// prevSelection is synced at mouse-down, key-down and mouse-up, so this compares the
			// selection before and after the most recent mouse-down.
			if(this.prevSelection != this.selectedIndex)
			{
				this.OnSelectedIndexChanged(EventArgs.Empty);
			}
			this.prevSelection = this.selectedIndex;
			if(!this.Focused)
				this.Focus();
		}
		/// <summary>
		/// <see cref="OnKeyDown" /> 이벤트를 발생 시킵니다.
		/// </summary>
		/// <param name="e"></param>
		[EditorBrowsable(EditorBrowsableState.Advanced)]
		protected override void OnKeyDown(KeyEventArgs e)
		{

			switch(e.KeyCode)
			{
				case Keys.Down:
					// vScroll.Maximum is Count - 1, which makes this an "is not the last row"
					// test.
					if(this.SelectedIndex < this.vScroll.Maximum)
					{
						// When the next row is off screen, the field is set directly and then
						// scrolled into view. The scroll handler repaints the whole view, which
						// covers the new highlight, and the event is raised by hand.
						if(ScrollIsNeeded(this.selectedIndex+1))
						{
							this.selectedIndex += 1;
							EnsureVisible(this.selectedIndex);
							this.OnSelectedIndexChanged(System.EventArgs.Empty);
						}
						else
							this.SelectedIndex += 1;
					}
					break;
				case Keys.Up:
					if(this.SelectedIndex > this.vScroll.Minimum)
					{
						if(ScrollIsNeeded(this.selectedIndex-1))
						{
							this.selectedIndex -= 1;
							EnsureVisible(this.selectedIndex);
							this.OnSelectedIndexChanged(System.EventArgs.Empty);
						}
						else
							this.SelectedIndex -= 1;
					}
					break;
				case Keys.PageDown:
					// A page jump goes DrawCount rows and stops at the last index, so with 20
					// items, selection 15 and 8 rows shown it lands on 19.
					this.SelectedIndex = Math.Min(vScroll.Maximum, this.SelectedIndex + this.DrawCount);
					EnsureVisible(this.SelectedIndex);
					break;
				case Keys.PageUp:
					this.SelectedIndex = Math.Max(vScroll.Minimum, this.SelectedIndex - this.DrawCount);
					EnsureVisible(this.SelectedIndex);
					break;
				case Keys.Home:
					this.SelectedIndex = 0;
					EnsureVisible(this.SelectedIndex);
					break;
				case Keys.End:
					// On an empty list this sets -1, which clears the selection.
					this.SelectedIndex = this.BaseItems.Count-1;
					EnsureVisible(this.SelectedIndex);
					break;
				
			}
			this.prevSelection = this.selectedIndex;
			base.OnKeyDown (e);
		}
		/// <summary>
		/// <see cref="OnPaint" /> 이벤트를 발생 시킵니다.
		/// </summary>
		/// <param name="e"></param>
		[EditorBrowsable(EditorBrowsableState.Advanced)]
		protected override void OnPaint(PaintEventArgs e)
		{
			try
			{
				// While BeginUpdate is in effect, painting is skipped completely until EndUpdate.
				if(this.bStopDrawing)
					return;
					base.OnPaint (e);
				this.DoPaint(e.Graphics);
			}catch(OutOfMemoryException ex){
				SharedClass.ExceptionOutOfMemory(ex);
			}
		}

		/// <summary>
		/// This sets only the scroll value. Its ValueChanged handler does the repaint and moves
		/// topIndex.
		/// </summary>
		private void EnsureVisible(int index) 
		{
			if (index < 0)
				return;
			if (index < vScroll.Value) 
			{
				vScroll.Value = index;
			} 
			else if (index >= (vScroll.Value + DrawCount)) 
			{
				// The row is brought in as the bottom visible row. With 8 rows shown, index 12
				// gives Value 5, so rows 5 through 12 are on screen.
				vScroll.Value = index - DrawCount + 1;
			}
		}

		private bool ScrollIsNeeded(int index) 
		{
			bool isneeded = false;

			if (index < vScroll.Value) 
			{
				isneeded = true;
			} 
			else if (index >= (vScroll.Value + DrawCount)) 
			{
				isneeded = true;
			}
			return(isneeded);
		}

		/// <summary>
		/// 항목들을 다시 그리도록 요청 합니다.
		/// </summary>
		internal void RefreshItems()
		{
			if(this.bStopDrawing)
				return;
			if(this.Width == 0 || this.Height == 0)
				return;

			//정수로 나누어 떨어지지 않는 경우에
			//그리기 오류로 인하여 그림이 끊겨 보이는 현상
			int nextHeight;
			// Without integral height the control shrinks to a whole number of rows, so 100 with
			// rows of 47 becomes 94. It never goes below one row. Setting Height calls back into
			// OnResize, which runs this method again with an exact fit.
			if (!noIntegralHeight && this.Height % itemHeight != 0)
			{
				nextHeight = (this.Height /  itemHeight) * itemHeight;
				if(nextHeight == 0) nextHeight = itemHeight;
				Height = nextHeight;
			}

			vScroll.Bounds = new Rectangle(Width- SCROLL_WIDTH, 0, SCROLL_WIDTH, Height);
			int nDc = Height / this.ItemHeight;
			int nWidth  = this.Width;

			// The bar is shown only when items overflow and ShowScrollbar is true. Then the
			// offscreen buffer loses the bar's width.
			if (BaseItems.Count > nDc)
			{
				if(this.showScrollbar)
				{
					this.vScroll.Visible = true;
					nWidth -= SCROLL_WIDTH;
				}
				// LargeChange holds the number of visible rows. DrawCount and paging read it back
				// from here.
				vScroll.LargeChange = nDc;
			}
			else
			{
				this.vScroll.Visible = false;
				vScroll.LargeChange = BaseItems.Count;
			}
			ReCreateOffscreen(nWidth, this.Height);
			// Maximum is Count - 1, so an empty list gives -1. DoPaint treats a Value of -1 as top
			// 0.
			vScroll.Maximum = BaseItems.Count-1;
			using(Graphics g = CreateGraphics())
			{
				DoPaint(g);
			}
		}
		/// <summary>
		/// 선택 항목을 변경하고 다시 그립니다.
		/// </summary>
		private void ChangeSelection(int index)
		{
			// The old index is kept so only the two affected rows are repainted, and so OnMouseUp
			// can tell whether the selection changed.
			this.prevSelection = this.selectedIndex;
			this.selectedIndex = index;

			if (index < 0 || BaseItems.Count <= this.selectedIndex)
			{
				this.selectedIndex = -1;
			}
			using(Graphics g = CreateGraphics())
			{
				if (this.prevSelection != -1)
				{
					this.PaintItem(this.GxOff, prevSelection);
				}

				this.PaintItem(this.GxOff, this.selectedIndex);
				this.DrawBorder(this.GxOff);
				this.SwapBuffers(g);
			}
			if(!this.Focused)
				this.Focus();
		}

		private void DrawBorder(Graphics gr)
		{
			Rectangle rect = this.ClientRectangle;
			// The rectangle is shrunk by one pixel because DrawRectangle draws the right and
			// bottom edges one pixel past the given width and height.
			rect.Height -= 1;
			rect.Width -= 1;
						
			gr.DrawRectangle(this.penBorder, rect);
		}

		internal void PaintItem(int index)
		{
			using(Graphics g = CreateGraphics())
			{
				this.PaintItem(g, index);
				this.DrawBorder(g);
			}
		}

		private void PaintItem(Graphics graphics, int Index)
		{
			this.PaintItem(graphics, Index, null);
		}

		private void PaintItem(Graphics graphics,int Index, object tag) 
		{
			// An index outside 0 to Count-1 draws nothing, so callers may pass -1 or a row past
			// the end.
			if ((BaseItems.Count - 1 < Index) || (Index < 0) || BaseItems.Count <= Index)
				return;

			int IndexY = Index - this.topIndex;
			Rectangle rect				= new Rectangle(0, IndexY * this.itemHeight, this.itemWidth, itemHeight);
			DrawItemState itemState;
			if ((Index) == this.selectedIndex)
			{
				itemState = DrawItemState.Selected;
			}
			else
			{
				itemState = DrawItemState.None;
			}
			
			DrawItemEventArgs e = new DrawItemEventArgs(graphics, this.Font, rect, Index, itemState, tag);
			
			this.OnDrawItem(e);
		}
		/// <summary>
		/// This is the number of rows from the top to the end of the list, capped at one page. With
		/// Maximum 9, Value 7 and LargeChange 5 it gives 3.
		/// </summary>
		internal int DrawCount
		{
			get
			{ 
				// The sum counts LargeChange rows starting at Value; going past Maximum means the
				// list ends before a full page.
				if(this.vScroll.Value + this.vScroll.LargeChange > this.vScroll.Maximum)
					return this.vScroll.Maximum - this.vScroll.Value + 1;
				return this.vScroll.LargeChange;
			}
		}
		private void DoPaint(Graphics gx)
		{
			this.GetBackgroundImageFromParent();
			
			if(this.backgroundImage != null)
			{
				this.GxOff.DrawImage(this.backgroundImage, 1, 0);
			}

			if(vScroll.Visible)
				this.itemWidth = this.Width - this.vScroll.Width;
			else
				this.itemWidth = this.Width;

			int n = 0;

			if (vScroll.Value == -1) 
			{
				this.topIndex = 0;
			} 
			else 
			{
				this.topIndex = vScroll.Value;
			}
			
			n = DrawCount;
			//정수로 나누어 떨어지지 않는 경우에
			//그리기 오류로 인하여 그림이 끊겨 보이는 현상
			int nMod = this.Height % this.ItemHeight;

			// A partial row at the bottom also gets painted, so the cut-off space is not left
			// blank.
			if (nMod != 0)
			{
				n++;
			}

			for(int i=this.topIndex; i<n+this.topIndex; i++)
			{
				this.PaintItem(this.GxOff, i);	
			}
			
			this.DrawBorder(this.GxOff);
			this.SwapBuffers(gx);
		}
		
		private void vScrollcroll_ValueChanged(object sender, EventArgs e)
		{
			using(Graphics g = CreateGraphics())
				DoPaint(g);

			this.nowGcCount++;

			// Each scroll change counts toward a forced GC.Collect. The counter resets after each
			// collection, and GCCalled is then raised.
			if (GCCount >= 0 && this.nowGcCount > GCCount)
			{
				GC.Collect();
				this.nowGcCount = 0;
				if(this.gcCalledHandler != null)
				{
					this.gcCalledHandler(this, e);
				}
			}
		}
		/// <summary>
		/// 잠시 항목들의 그리기를 중지합니다.
		/// </summary>
		[EditorBrowsable(EditorBrowsableState.Advanced)]
		public void BeginUpdate()
		{
			this.bStopDrawing = true;
		}
		/// <summary>
		/// 잠시 항목들의 그리기를 재개합니다.
		/// </summary>
		[EditorBrowsable(EditorBrowsableState.Advanced)]
		public void EndUpdate()
		{
			// Turning drawing back on rebuilds the scroll range and buffer for any items added
			// during the batch, then repaints.
			this.bStopDrawing = false;
			this.RefreshItems();
		}
		#endregion
	}
}
