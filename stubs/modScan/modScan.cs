// Stand-in for the TWAIN scanner library: one scanner whose scans are blank white A4 pages.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Linq;

namespace modScan
{
    public class TwainSource
    {
        internal const string Name = "Scanner";
        string selected;
        public void SelectImageSource() => selected = Name;
        public string GetSelectedSourceInfo() => selected ?? "";
    }

    public class TwainHandler : IDisposable
    {
        public TwainSource GetScanObj { get; } = new TwainSource();

        // Scans one page from the source named by ScannerInfo (none named: the one there is) as an image of type
        // ImageType (".jpg", ...) into the file the calling program names in TwainOperations.Save_ImdFileName (no
        // extension), or into the temp folder; returns the page files.
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        public List<string> SelectSourceAndScan(string ImageType, bool CloseScannerUIAfterImageTransfer, ref string ScannerInfo)
        {
            var pages = new List<string>();
            if (!string.IsNullOrEmpty(ScannerInfo) && ScannerInfo != TwainSource.Name) return pages;
            GetScanObj.SelectImageSource();
            var codec = ImageCodecInfo.GetImageEncoders().First(c => c.FilenameExtension.Split(';').Contains("*" + ImageType.ToUpperInvariant()));
            var named = System.Reflection.Assembly.GetCallingAssembly().GetType("CSDLDiaChinh.TwainOperations")?.GetField("Save_ImdFileName")?.GetValue(null) as string;
            var file = (string.IsNullOrEmpty(named) ? Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N")) : named) + ImageType;
            using (var page = new Bitmap(827, 1169))
            using (var stream = File.Create(file))
            {
                using (var g = Graphics.FromImage(page)) g.Clear(Color.White);
                page.Save(stream, codec, null);
            }
            pages.Add(file);
            return pages;
        }

        public void Close() { }
        public void Dispose() { }
    }
}
