/*
 * Owns a 24-bit GDI DIB section that is selected into its own memory device context, so native
 * routines can write pixels straight into its memory and callers can blit from hDC. Create
 * releases the previous handles through Dispose, makes the DC, then has CreateDIB build the
 * bitmap. CreateDIB records width, height and row length only when the bitmap is created. The
 * Width and Height setters rebuild the whole surface, and its pixels are lost.
 */
using Microsoft.VisualBasic;
using System;
using System.Runtime.InteropServices;

namespace IxmeVia
{
	public class DIBSection
	{
		private int pWidth;

		private int pHeight;

		private int pBytesPerScanLine;

		private int m_hDib;

		private int m_hBmpOld;

		private int m_hDC;

		private int m_lPtr;

		private DIBSection.BITMAPINFO m_tBI;

		private const int BI_RGB = 0;

		private const int DIB_RGB_COLORS = 0;

		[DllImport("gdi32", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true, EntryPoint="CreateCompatibleDC")]
		private static extern int CreateCompatibleDC(int hdc);

		[DllImport("USER32", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true, EntryPoint="GetDC")]
		private static extern int GetDC(int HWnd);

		[DllImport("gdi32", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true, EntryPoint="CreateDIBSection")]
		private static extern int CreateDIBSection(int hdc, ref DIBSection.BITMAPINFO pBitmapInfo, int un, ref int lplpVoid, int handle, int dw);

		[DllImport("gdi32", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true, EntryPoint="SelectObject")]
		private static extern int SelectObject(int hdc, int hObject);

		[DllImport("gdi32", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true, EntryPoint="DeleteObject")]
		private static extern int DeleteObject(int hObject);

		[DllImport("gdi32", ExactSpelling=true, CharSet=CharSet.Ansi, SetLastError=true, EntryPoint="DeleteDC")]
		private static extern int DeleteDC(int hdc);

		public DIBSection(int Width, int Height)
		{
			this.Create(Width, Height);
		}

		public bool CreateDIB(int lHDC, int lWidth, int lHeight, ref int hDib)
		{
			// Each pixel takes 3 bytes and each row is rounded up to a multiple of 4 bytes. For a
			// width of 5 this gives 15 + 3 = 18, masked down to 16.
			int bytesPerScanLine = checked(lWidth * 3 + 3) & -4;
			this.m_tBI.bmiHeader.biSize = Strings.Len(this.m_tBI.bmiHeader);
			this.m_tBI.bmiHeader.biWidth = lWidth;
			this.m_tBI.bmiHeader.biHeight = lHeight;
			this.m_tBI.bmiHeader.biPlanes = 1;
			this.m_tBI.bmiHeader.biBitCount = 24;
			this.m_tBI.bmiHeader.biCompression = DIBSection.BI_RGB;
			this.m_tBI.bmiHeader.biSizeImage = checked(bytesPerScanLine * this.m_tBI.bmiHeader.biHeight);
			// m_lPtr receives the address of the pixel memory. That memory belongs to the bitmap
			// and is released when DeleteObject frees hDib.
			hDib = DIBSection.CreateDIBSection(lHDC, ref this.m_tBI, DIBSection.DIB_RGB_COLORS, ref this.m_lPtr, 0, 0);
			// On failure pWidth, pHeight and pBytesPerScanLine keep their values from the last
			// successful creation.
			if (hDib != 0)
			{
				this.pWidth = this.m_tBI.bmiHeader.biWidth;
				this.pHeight = this.m_tBI.bmiHeader.biHeight;
				this.pBytesPerScanLine = bytesPerScanLine;
			}
			return hDib != 0;
		}

		public void Create(int lWidth, int lHeight)
		{
			// Releasing the old handles first means that rebuilding the surface does not leave the
			// previous DC and bitmap allocated.
			this.Dispose();
			this.m_hDC = DIBSection.CreateCompatibleDC(0);
			if (this.m_hDC != 0)
			{
				if (this.CreateDIB(this.m_hDC, lWidth, lHeight, ref this.m_hDib))
				{
					// The DC's original bitmap is kept so that Dispose can select it back before
					// deleting the DIB.
					this.m_hBmpOld = DIBSection.SelectObject(this.m_hDC, this.m_hDib);
					return;
				}
				// When the DIB cannot be created the DC is deleted, so hDC and BitmapDataPtr both
				// report zero.
				DIBSection.DeleteDC(this.m_hDC);
				this.m_hDC = 0;
			}
		}

		public void Dispose()
		{
			if (this.m_hDC != 0)
			{
				if (this.m_hDib != 0)
				{
					// The DIB must be deselected from the DC before DeleteObject can free it.
					DIBSection.SelectObject(this.m_hDC, this.m_hBmpOld);
					DIBSection.DeleteObject(this.m_hDib);
				}
				DIBSection.DeleteDC(this.m_hDC);
			}
			this.m_hDC = 0;
			this.m_hDib = 0;
			this.m_hBmpOld = 0;
			this.m_lPtr = 0;
		}

		public int Width
		{
			get
			{
				// The header is written before CreateDIBSection is called, so after a failed
				// Create this returns the requested width, not the width of the last surface that
				// was built.
				return this.m_tBI.bmiHeader.biWidth;
			}
			set
			{
				// Widths from 0 to 8192 are accepted. The surface is rebuilt using the last
				// successfully created height.
				if (value < 0 | value > 8192)
				{
					throw new ArgumentException("Invalid input value for property");
				}
				this.Create(value, this.pHeight);
			}
		}

		public int Height
		{
			get
			{
				return this.m_tBI.bmiHeader.biHeight;
			}
			set
			{
				// Heights from 0 to 2048 are accepted. The surface is rebuilt using the last
				// successfully created width.
				if (value < 0 | value > 2048)
				{
					throw new ArgumentException("Invalid input value for property");
				}
				this.Create(this.pWidth, value);
			}
		}

		public int BytesPerScanLine
		{
			get
			{
				// This is the padded row length computed in CreateDIB, not width times 3.
				return this.pBytesPerScanLine;
			}
			set
			{
			}
		}

		public IntPtr BitmapDataPtr
		{
			get
			{
				return new IntPtr(this.m_lPtr);
			}
			set
			{
			}
		}

		public IntPtr hDC
		{
			get
			{
				return new IntPtr(this.m_hDC);
			}
			set
			{
			}
		}

		public void Line(int X1, int Y1, int X2, int Y2, byte Color_Red, byte Color_Green, byte Color_Blue)
		{
			// The pixel pointer and geometry are passed unchanged to the native routine, with no
			// bounds check made here.
			LORVARA_APIs.DIB_Line(this.m_lPtr, this.pWidth, this.pHeight, this.pBytesPerScanLine, X1, Y1, X2, Y2, Color_Red, Color_Green, Color_Blue);
		}

		public void Clear(byte Color_Red, byte Color_Green, byte Color_Blue)
		{
			LORVARA_APIs.DIB_Clear(this.m_lPtr, this.pWidth, this.pHeight, this.pBytesPerScanLine, Color_Red, Color_Green, Color_Blue);
		}

		private struct BITMAP
		{
			public int bmType;

			public int bmWidth;

			public int bmHeight;

			public int bmWidthBytes;

			public short bmPlanes;

			public short bmBitsPixel;

			public int bmBits;
		}

		private struct BITMAPINFO
		{
			public DIBSection.BITMAPINFOHEADER bmiHeader;

			public DIBSection.RGBQUAD bmiColors;
		}

		private struct BITMAPINFOHEADER
		{
			public int biSize;

			public int biWidth;

			public int biHeight;

			public short biPlanes;

			public short biBitCount;

			public int biCompression;

			public int biSizeImage;

			public int biXPelsPerMeter;

			public int biYPelsPerMeter;

			public int biClrUsed;

			public int biClrImportant;
		}

		private struct RGBQUAD
		{
			public byte rgbBlue;

			public byte rgbGreen;

			public byte rgbRed;

			public byte rgbReserved;
		}
	}
}
