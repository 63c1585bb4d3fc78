using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Windows.Forms;

namespace IxmeVia
{
	[DesignerGenerated]
	public class IxmeVia : PictureBox
	{
		public enum RasterOp : int
		{
			vbDstInvert = 5570569,
			vbMergeCopy = 12583114,
			vbMergePaint = 12255782,
			vbNotSrcCopy = 3342344,
			vbNotSrcErase = 1114278,
			vbPatCopy = 15728673,
			vbPatInvert = 5898313,
			vbPatPaint = 16452105,
			vbSrcAnd = 8913094,
			vbSrcCopy = 13369376,
			vbSrcErase = 4457256,
			vbSrcInvert = 6684742,
			vbSrcPaint = 15597702
		}

		private IContainer components = null;

		public DIBSection Canvas;

		private bool m_IsRequired;

		private Graphics gr;

		private bool Flag_grInitialized;

		private int DisplayhDC;

		private byte[] DisplayImage;

		private int m_DisplayWidth;

		private int m_DisplayHeight;

		public byte[] m_Colormap;

		private long m_SourceImagePtr;

		private int m_SourceWidth;

		private int m_SourceHeight;

		public bool Flag_SourceValid;

		private bool Flag_FlipImageVertical;

		private bool Flag_VisibilityChanged;

		private bool Flag_SizeChanged;

		[DebuggerNonUserCode]
		protected override void Dispose(bool disposing)
		{
			try
			{
				if (disposing && this.components != null)
				{
					this.components.Dispose();
				}
				if (disposing)
				{
					this._Finalize_();
					this.Canvas.Dispose();
				}
			}
			finally
			{
				base.Dispose(disposing);
			}
		}

		[DebuggerStepThrough]
		private void InitializeComponent()
		{
			this.components = new Container();
		}

		public bool IsRequired
		{
			get
			{
				return this.m_IsRequired;
			}
			set
			{
				this.m_IsRequired = value;
			}
		}

		public new int Width
		{
			get
			{
				return base.Width;
			}
			set
			{
				if (this.Width != value)
				{
					base.Width = value;
					this.m_DisplayWidth = this.Width;
					this._Initialize_();
				}
			}
		}

		public new int Height
		{
			get
			{
				return base.Height;
			}
			set
			{
				if (this.Height != value)
				{
					base.Height = value;
					this.m_DisplayHeight = this.Height;
					this._Initialize_();
				}
			}
		}

		public new Size Size
		{
			get
			{
				return base.Size;
			}
			set
			{
				if (this.Size != value)
				{
					base.Size = value;
					this.m_DisplayWidth = base.Width;
					this.m_DisplayHeight = base.Height;
					this._Initialize_();
				}
			}
		}

		public float Version
		{
			get
			{
				return 1.1f;
			}
		}

		public IxmeVia() : base()
		{
			this.m_Colormap = new byte[768];
			this.Flag_SourceValid = false;
			this.Flag_FlipImageVertical = true;
			this.Flag_VisibilityChanged = false;
			this.Flag_SizeChanged = false;
			this.InitializeComponent();
			this.m_DisplayWidth = base.Width;
			this.m_DisplayHeight = base.Height;
			for (int i = 0; i <= 255; i++)
			{
				this.m_Colormap[3 * i] = (byte)i;
				this.m_Colormap[3 * i + 1] = (byte)i;
				this.m_Colormap[3 * i + 2] = (byte)i;
			}
			this._Initialize_();
		}

		protected override void OnSizeChanged(EventArgs e)
		{
			this.m_DisplayWidth = base.Width;
			this.m_DisplayHeight = base.Height;
			this.Flag_SizeChanged = true;
			base.OnSizeChanged(e);
		}

		protected override void OnVisibleChanged(EventArgs e)
		{
			this._Initialize_();
			base.OnVisibleChanged(e);
		}

		private void _Initialize_()
		{
			if (this.Canvas != null)
			{
				this.Canvas.Dispose();
			}
			this.Canvas = new DIBSection(this.m_DisplayWidth, this.m_DisplayHeight);
			if (this.Flag_grInitialized)
			{
				this.gr.ReleaseHdc();
				this.gr.Dispose();
			}
			this.gr = base.CreateGraphics();
			this.DisplayhDC = this.gr.GetHdc().ToInt32();
			this.DisplayImage = new byte[checked(this.m_DisplayWidth * this.m_DisplayHeight)];
			this.Flag_grInitialized = true;
		}

		public void _Finalize_()
		{
			if (this.Flag_grInitialized)
			{
				this.gr.ReleaseHdc();
				this.gr.Dispose();
			}
			this.Flag_grInitialized = false;
		}

		public void Render()
		{
			if (this.Flag_grInitialized)
			{
				LORVARA_APIs.BitBlt(this.DisplayhDC, 0, 0, this.Canvas.Width, this.Canvas.Height, this.Canvas.hDC.ToInt32(), 0, 0, (int)RasterOp.vbSrcCopy);
			}
		}

		public void SpecifyImageSource(long NewSourcePtr, int NewWidth, int NewHeight)
		{
			this.m_SourceWidth = NewWidth;
			this.m_SourceHeight = NewHeight;
			this.m_SourceImagePtr = NewSourcePtr;
			this.Flag_SourceValid = true;
		}

		public void DisplaySourceImage()
		{
			if (this.Flag_SizeChanged)
			{
				this.Flag_SizeChanged = false;
				this._Initialize_();
			}
			if (this.m_DisplayWidth > 0 && this.m_DisplayHeight > 0 && this.m_SourceImagePtr != 0L)
			{
				LORVARA_APIs.DIB_TransformImage(ref this.DisplayImage[0], this.m_DisplayWidth, this.m_DisplayHeight, this.m_SourceImagePtr, 0, 0, this.m_SourceWidth, this.m_SourceHeight);
				this.UpdateScreenBuffer(ref this.DisplayImage, this.m_DisplayWidth, this.m_DisplayHeight);
				this.Render();
			}
		}

		public void UpdateScreenBuffer(ref byte[] DisplayBuffer, int Width, int Height)
		{
			LORVARA_APIs.DIB_UpdateData(this.Canvas.BitmapDataPtr.ToInt64(), this.Canvas.Height, this.Canvas.BytesPerScanLine, ref DisplayBuffer[0], Height, Width, this.Flag_FlipImageVertical, ref this.m_Colormap[0]);
		}

		public void LoadNewColormap(ref byte[] NewColormap)
		{
			for (int i = 0; i <= 255; i++)
			{
				this.m_Colormap[i * 3] = NewColormap[i * 3];
				this.m_Colormap[i * 3 + 1] = NewColormap[i * 3 + 1];
				this.m_Colormap[i * 3 + 2] = NewColormap[i * 3 + 2];
			}
		}
	}
}
