/*
 * An image window that can draw a coloured frame around itself to mark it as the selected one
 * among its sibling windows. The frame appears only when both FrameVisible and Focused are true.
 * Each property setter repaints immediately. A left-button mouse-up clears Focused on every
 * sibling of the same runtime type and sets it on the clicked window. GetFocusedWindow uses that
 * same sibling scan to find the marked window. Parent must be set before either scan runs.
 */
using System.Windows.Forms;
using System.Drawing;
using System.ComponentModel;
using FZ_FormBase;



namespace FZ_CustomControl
{
    public class MeasureImageWindow:ImageWindowM
    {
        private IContainer components;

        private System.Drawing.Color frame_color = Color.LightBlue;
        private uint frame_width = 2;
        private bool frame_visible = false;
        /// <summary>
        /// Selection flag for the frame, separate from keyboard focus.
        /// </summary>
        private bool focused = false;

        protected override void Dispose( bool disposing )
        {
            if( disposing && (components != null) )
            {
                components.Dispose();
            }
            base.Dispose( disposing );
        }

        private void InitializeComponent() 
        {
			this.components = new System.ComponentModel.Container();
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
				
		}
		
        public MeasureImageWindow()
        {
            InitializeComponent();
        }

        //--------------------------------------------------------------------------------
		// フレーム表示
		//--------------------------------------------------------------------------------
        public bool FrameVisible
        {
            get
            {
                return frame_visible;
            }
            set
            {
                frame_visible = value;
                this.Refresh();
            }
        }

        //--------------------------------------------------------------------------------
		// フレーム 色
		//--------------------------------------------------------------------------------
        public Color FrameColor
        {
            get
            {
                return frame_color;
            }
            set
            {
                frame_color = value;
                this.Refresh();
            }
        }

        //--------------------------------------------------------------------------------
		// フレーム 幅
		//--------------------------------------------------------------------------------
        public uint FrameWidth
        {
            get
            {
                return frame_width;
            }
            set
            {
                frame_width = value;
                this.Refresh();
            }
        }

        //--------------------------------------------------------------------------------
		// フォーカス
		//--------------------------------------------------------------------------------
        public bool Focused
        {
            get
            {
                return focused;
            }
            set
            {
                focused = value;
                this.Refresh();
            }
        }
        
        protected override void OnPaint( PaintEventArgs e )
        {
            try
            {
                base.OnPaint( e );
                if( frame_visible && focused )
                {
                    using( Pen p = new Pen( frame_color ) )
                    {
                        // Draws frame_width nested one-pixel rectangles, each inset by one more
                        // pixel. The -1 accounts for DrawRectangle covering width + 1 pixels. For
                        // a 100x50 window with width 2, it draws (0,0,99,49) and (1,1,97,47).
                        for( int i = 0; i < frame_width; i++ )
                        {
                            e.Graphics.DrawRectangle( p, i, i, Width - i * 2 - 1, Height - i * 2 - 1 );
                        }
                    }
                }
            }
            catch( System.OutOfMemoryException exp )
            {
                SharedClass.ExceptionOutOfMemory( exp );
            }
            catch
            {
            }
        }

        protected override void OnMouseUp( MouseEventArgs e )
        {
            base.OnMouseUp( e );
            if( !SharedClass.verifyMouseButtons( e, MouseButtons.Left ) )
            {
                return;
            }
            // Without a visible frame, clicks do not change the selection.
            if( frame_visible )
            {
                foreach( Control op in Parent.Controls )
                {
                    // Compares full runtime type names, so only siblings of exactly this type are
                    // cleared.
                    if( op.GetType().ToString() == GetType().ToString() )
                    {
                        ( (MeasureImageWindow)op ).Focused = false;
                    }
                }
                this.Focused = true;
                Parent.Refresh();
            }
        }

        /// <summary>
        /// Returns the first sibling of the same type whose flag is set, or null if none is.
        /// </summary>
        public MeasureImageWindow GetFocusedWindow()
        {
            foreach( Control op in Parent.Controls )
            {
                if( op.GetType().ToString() == GetType().ToString() )
                {
                    if( ( (MeasureImageWindow)op ).Focused )
                    {
                        return (MeasureImageWindow)op;
                    }
                }
            }
            return null;
        }
    }
}
