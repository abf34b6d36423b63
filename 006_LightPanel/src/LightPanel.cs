/*
 * Paints a panel whose client area is filled with a linear gradient from BackColor to BackColor2
 * when GradientUse is on, and uses the plain panel paint otherwise. Property setters and resize,
 * visibility and back-color changes call Refresh, which repaints at once. OnPaint then builds a
 * brush for the current size and direction on each paint. Setters compare with the stored value
 * first, so assigning an unchanged value causes no repaint.
 */
namespace LightPanel
{
	using System;
	using System.Diagnostics;
	using System.Drawing;
	using System.Drawing.Drawing2D;
	using System.Windows.Forms;
	using System.ComponentModel;
	using System.Resources;
	
	[DefaultProperty("BackColor2")]
	public class LightPanel : Panel
	{
		#region --------------  DECLARATIONS  ---------------------------
		//Must also add the event Declaration for the event ourselves
		public delegate void BackgroundImageChangedEventHandler(object sender, EventArgs e);
		[Browsable(false), EditorBrowsable(EditorBrowsableState.Never)]
		public virtual event BackgroundImageChangedEventHandler BackgroundImageChanged;
		
		private System.Drawing.Rectangle _rectPanel;
		private Color _BackColor2;
		private bool _GradientUse;
		private LinearGradientMode _GradientDirection;
		private string _strAbout;
		private System.ComponentModel.IContainer components;
		#endregion
		
		#region --------------  PROPERTIES  -----------------------------
		[Category("Appearance"),Browsable(true),EditorBrowsableAttribute(EditorBrowsableState.Always),Description("Το 2o χρώμα φόντου του Panel για Gradient")]
		public Color BackColor2 {
			get {return _BackColor2;}
			// A change to BackColor2 repaints only while the gradient is on, since the plain paint
			// does not use it.
			set {
				if ( !value.Equals(_BackColor2) ) {
					_BackColor2=value;
					if (_GradientUse) base.Refresh();
				}
			}
		}

		[Category("Appearance"),Browsable(true),EditorBrowsableAttribute(EditorBrowsableState.Always),Description("Να χρησιμοποιηθεί χρώμα Gradient;")]
		public Boolean GradientUse {
			get {return _GradientUse;}
			set {
				if (_GradientUse!=value) {
					_GradientUse=value;
					base.Refresh();				
				}
			}
		}
		
		[Category("Appearance"),Browsable(true),EditorBrowsableAttribute(EditorBrowsableState.Always),Description("H κατεύθυνση του Gradient")]
		public LinearGradientMode GradientDirection {
			get { return _GradientDirection; }
			set {
				if (this._GradientDirection != value) {
					this._GradientDirection = value;
					base.Refresh();
				}
			}
		}
		
		//Hide BackgroundImage
		[Browsable(false),EditorBrowsableAttribute(EditorBrowsableState.Never)] //BrowsableState.Never - Αποκρύπτει την ιδιότητα BackgroundImage
		public new System.Drawing.Image BackgroundImage	{
			get { return base.BackgroundImage;}
			set {base.BackgroundImage=value;}
		}
		//END 1 of 2
		#endregion
		
		#region  --------------  CONSTRUCTOR  -----------------------------
		public LightPanel()
		{		
			//This call is required by the Windows Form Designer.
			InitializeComponent();
			_rectPanel = new Rectangle();
			// GradientUse is set before BackColor2 so that the BackColor2 assignment below already
			// triggers a repaint. The field starts false, so this assignment always passes the
			// change check.
			GradientUse =true;
			GradientDirection = LinearGradientMode.ForwardDiagonal;
			BackColor2 = Color.WhiteSmoke;
			// Replaces the 160 by 152 size that InitializeComponent sets, so a new panel is 200 by
			// 100.
			this.Size = new System.Drawing.Size(200,100);
			//Auto create for "About"
			_strAbout = "LightPanel Ver 1.0 - By Jordan Miller";
		}
		#endregion
		
		#region ---------------  METHODS  ------------------------------
		[Browsable(false),EditorBrowsableAttribute(EditorBrowsableState.Never)]
		protected override void OnPaintBackground(PaintEventArgs pevent) {
			base.OnPaintBackground(pevent);
		}
		//END 2 of 2
		#endregion
		
		protected override void Dispose(bool disposing) {
			if (disposing && ( components != null )) {
				components.Dispose();
			}
			base.Dispose(disposing);
		}
		
		[DebuggerStepThrough()]  
		private void InitializeComponent() {
				this.Name = "UserControl1";
				this.Size = new System.Drawing.Size(160,152);
		}
		
		//Drawings
		protected override void OnPaint(PaintEventArgs e) {
			// The base paint runs first, and the gradient is then drawn over the whole client area
			// on top of it.
			base.OnPaint(e);
			// A width or height of 0 gives an empty rectangle, which the brush constructor rejects,
			// so such a panel keeps the base paint.
			if (_GradientUse && this.Width > 0 && this.Height > 0) {
				// For a 200 by 100 panel, the brush and the fill both cover (0,0,200,100). With
				// ForwardDiagonal, the gradient runs from the top-left corner to the bottom-right
				// corner.
				_rectPanel = new Rectangle(0,0, this.Width,this.Height);
				// BackColor is the start color and BackColor2 the end color.
				LinearGradientBrush brtPanel= new LinearGradientBrush(_rectPanel, this.BackColor, this.BackColor2, this._GradientDirection);
				e.Graphics.FillRectangle(brtPanel, _rectPanel);
				// The brush holds a GDI+ resource, so it is released right after the fill instead
				// of being left to finalization.
				brtPanel.Dispose();
				// The field is reset to an empty rectangle, so no size from one paint is kept for
				// the next.
				_rectPanel = new Rectangle();
			}
		}
		protected override void OnBackColorChanged(EventArgs e) {
			base.OnBackColorChanged(e);
			// Unlike resize and visibility changes, this repaints whether or not the gradient is
			// on, because BackColor is used in both paint modes.
			base.Refresh();
		}
		
		protected override void OnResize(EventArgs eventargs) {
			base.OnResize(eventargs);
			if (_GradientUse) base.Refresh();
		}

		protected override void  OnVisibleChanged(EventArgs e) {
			base.OnVisibleChanged(e);
			if (_GradientUse) base.Refresh();
		}
		
		[Category("Appearance"),Browsable(true),EditorBrowsableAttribute(EditorBrowsableState.Always),Description("Περί")]
		public string About {
			get { return _strAbout;}
		}

	}
}
