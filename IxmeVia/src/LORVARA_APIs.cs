namespace IxmeVia
{
	using System.Runtime.InteropServices;

	/// <summary>
	/// Holds the native calls made by this project
	/// </summary>
	static class LORVARA_APIs
	{
		/// <summary>
		/// Draws a single line on the display
		/// </summary>
		/// <param name="DIB_BitmapDataPtr">Address of the Bitmap to which this line should be drawn</param>
		/// <param name="DIB_Width">Width of the Bitmap to which this line should be drawn</param>
		/// <param name="DIB_Height">Height of the Bitmap to which this line should be drawn</param>
		/// <param name="DIB_ScanLength">Bytes per scanline in the Bitmap to which this line should be drawn</param>
		/// <param name="X1">X-Coordinate of Line Start point</param>
		/// <param name="Y1">Y-Coordinate of Line Start point</param>
		/// <param name="X2">X-Coordinate of Line End point</param>
		/// <param name="Y2">Y-Coordinate of Line End point</param>
		/// <param name="Color_Red">Red Value of Line color</param>
		/// <param name="Color_Green">Green Value of Line color</param>
		/// <param name="Color_Blue">Blue Value of Line color</param>
		[DllImport("LORVARA_Library.dll", EntryPoint = "DIB_Line", ExactSpelling = true, CharSet = CharSet.Ansi, SetLastError = true)]
		public static extern void DIB_Line(int DIB_BitmapDataPtr, int DIB_Width, int DIB_Height, int DIB_ScanLength, int X1, int Y1, int X2, int Y2, byte Color_Red, byte Color_Green, byte Color_Blue);

		/// <summary>
		/// Erases the device with a Specific color
		/// </summary>
		/// <param name="Color_Red">Red Value of Erase Color</param>
		/// <param name="Color_Green">Green Value of Erase Color</param>
		/// <param name="Color_Blue">Blue Value of Erase Color</param>
		[DllImport("LORVARA_Library.dll", EntryPoint = "DIB_Clear", ExactSpelling = true, CharSet = CharSet.Ansi, SetLastError = true)]
		public static extern void DIB_Clear(int DIB_BitmapDataPtr, int DIB_Width, int DIB_Height, int DIB_ScanLength, byte Color_Red, byte Color_Green, byte Color_Blue);

		/// <summary>
		/// Copies the bytes in LineImage into the DIB Data
		/// </summary>
		/// <param name="DIB_BitmapDataptr">Pointer to the Bitmap Data of the DIB Section</param>
		/// <param name="DIB_Height">Height of the DIB Section</param>
		/// <param name="DIB_ScanLength">Bytes per row of the DIB Section</param>
		/// <param name="LineImage">Image to Copy into the DIB</param>
		/// <param name="LineImageHeight">Height of the Image to be copied</param>
		/// <param name="LineImageWidth">Width of the Image to be copied</param>
		/// <param name="Flag_MirrorUpDown">Flag Indicating whether to mirror the Image UpsideDown</param>
		/// <param name="Colormap">Colormap to use on the Screen Image to be displayed</param>
		[DllImport("LORVARA_Library.dll", EntryPoint = "DIB_UpdateData", ExactSpelling = true, CharSet = CharSet.Ansi, SetLastError = true)]
		public static extern int DIB_UpdateData(long DIB_BitmapDataptr, int DIB_Height, int DIB_ScanLength, ref byte LineImage, int LineImageHeight, int LineImageWidth, bool Flag_MirrorUpDown, ref byte Colormap);
		/// <summary>
		/// Interpolates/Decimates the specified image area to fit the DisplayBuffer size and then Transforms the Image Pointed to By SourceImagePtr from an Indexd Bitmap Image to a 24bit RGB bitmap
		/// </summary>
		/// <param name="DisplayImage">Address of the Display Image Data</param>
		/// <param name="DesWidth">Width of the Display Image</param>
		/// <param name="DesHeight">Height of the Display Image</param>
		/// <param name="SrcLeft">Left offset of the source Image</param>
		/// <param name="SrcTop">Top offset of the source Image</param>
		/// <param name="SrcWidth">Width of the source Image</param>
		/// <param name="SrcHeight">Height of the source Image</param>
		/// <returns>Updated Address of the Display Image</returns>
		/// <remarks>Addresses are Dereferenced Pointers at the time this API is called.</remarks>
		[DllImport("LORVARA_Library.dll", EntryPoint = "DIB_TransformImage", ExactSpelling = true, CharSet = CharSet.Ansi, SetLastError = true)]
		public static extern int DIB_TransformImage(ref byte DisplayImage, int DesWidth, int DesHeight, long SourceImagePtr, int SrcLeft, int SrcTop, int SrcWidth, int SrcHeight);

		/// <summary>
		/// Transfers data from DC2 to DC1
		/// </summary>
		/// <param name="hDestDC">DestinationDC</param>
		/// <param name="X">X-Destination</param>
		/// <param name="Y">Y-Destination</param>
		/// <param name="nWidth">Width of Copied in Data</param>
		/// <param name="nHeight">Height of the copied in data</param>
		/// <param name="hSrcDC">Source DC</param>
		/// <param name="xSrc">X_Source</param>
		/// <param name="ySrc">Y_Source</param>
		/// <param name="dwRop">One Of Members in the Raster Operation Raster Op Enumeration</param>
		[DllImport("gdi32", EntryPoint = "BitBlt", ExactSpelling = true, CharSet = CharSet.Ansi, SetLastError = true)]
		public static extern int BitBlt(int hDestDC, int X, int Y, int nWidth, int nHeight, int hSrcDC, int xSrc, int ySrc, int dwRop);
	}
}
