// Replacement for BarcodeLib's DataMatrix (not the vendor's code): draws the 2-D DataMatrix code of
// the Quebec RL-1 slips (mgrGXRL1, rptQuebecRL1, rptQuebecRL1T). ZXing.Net encodes the symbol;
// this class only maps the program's settings onto it. Only what the program calls is here.
using System;
using System.Drawing;
using System.Drawing.Imaging;
using ZXing;
using ZXing.Datamatrix;
using ZXing.Datamatrix.Encoder;
using ZXing.Rendering;

namespace BarcodeLib.Barcode
{
    /// <summary>How the data is packed into codewords.</summary>
    public enum DataMatrixEncoding
    {
        /// <summary>The encoder picks the packing that gives the fewest codewords.</summary>
        AutoSelect = 0,
        /// <summary>Starts in ASCII packing (two digits or one character per codeword).</summary>
        ASCII = 1
    }

    /// <summary>
    /// The symbol size. SquareAuto takes the smallest square symbol that holds the data. The values
    /// 1 to 24 fix one of the 24 square sizes of ECC 200, smallest first (1 = 10x10 … 24 = 144x144);
    /// the RL-1 slips use 19 (88x88 modules).
    /// </summary>
    public enum DataMatrixFormat
    {
        SquareAuto = 0
    }

    /// <summary>A DataMatrix (ECC 200) barcode drawn as a bitmap.</summary>
    public class DataMatrix
    {
        // The square ECC 200 symbol sizes in modules, in the order of DataMatrixFormat 1 to 24.
        private static readonly int[] SquareSizes =
            { 10, 12, 14, 16, 18, 20, 22, 24, 26, 32, 36, 40, 44, 48, 52, 64, 72, 80, 88, 96, 104, 120, 132, 144 };

        // Pixels drawn for each module, and the quiet zone around the symbol in modules.
        private const int ModulePixels = 8;
        private const int QuietModules = 1;

        public string Data { get; set; } = string.Empty;
        public Color BackgroundColor { get; set; } = Color.White;
        public DataMatrixEncoding Encoding { get; set; } = DataMatrixEncoding.AutoSelect;
        public DataMatrixFormat Format { get; set; } = DataMatrixFormat.SquareAuto;

        /// <summary>The image is always made in memory (MemoryBmp); other formats are not drawn.</summary>
        public ImageFormat ImageFormat { get; set; } = ImageFormat.MemoryBmp;

        /// <summary>Encodes Data and draws the symbol, black on BackgroundColor, with a quiet zone.</summary>
        public Bitmap drawBarcode()
        {
            var options = new DatamatrixEncodingOptions
            {
                SymbolShape = SymbolShapeHint.FORCE_SQUARE,
                Margin = QuietModules
            };
            if (Encoding == DataMatrixEncoding.ASCII)
                options.DefaultEncodation = Encodation.ASCII;
            int format = (int)Format;
            if (format != 0)
            {
                if (format < 1 || format > SquareSizes.Length)
                    throw new ArgumentOutOfRangeException(nameof(Format), Format, "Not a DataMatrix square size.");
                var size = new Dimension(SquareSizes[format - 1], SquareSizes[format - 1]);
                options.MinSize = size;
                options.MaxSize = size;
            }

            var writer = new BarcodeWriter
            {
                Format = BarcodeFormat.DATA_MATRIX,
                Options = options,
                Renderer = new BitmapRenderer { Background = BackgroundColor, Foreground = Color.Black }
            };
            // The first pass gives the symbol's size in modules; the second draws it at ModulePixels a module.
            var matrix = writer.Encode(Data ?? string.Empty);
            options.Width = matrix.Width * ModulePixels;
            options.Height = matrix.Height * ModulePixels;
            return writer.Write(Data ?? string.Empty);
        }
    }
}
