// Stand-in for the CamScanner camera library: one camera whose frames are blank white pages.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;

namespace CamScanner
{
    public class Filter
    {
        internal Filter(string name) { Name = name; }
        public string Name { get; }
    }

    public class Filters
    {
        /// <summary>
        /// One fixed device named Camera is listed here, while a real capture library lists the
        /// machine's video inputs.
        /// </summary>
        public List<Filter> VideoInputDevices { get; } = new List<Filter> { new Filter("Camera") };
    }

    public class VideoCapabilities
    {
        // An A4 page, landscape, at 100 DPI.
        public Size MaxFrameSize => new Size(1169, 827);
    }

    public class Capture : IDisposable
    {
        public delegate void FrameCapHandler(Bitmap Frame);
        public event FrameCapHandler FrameCaptureComplete;

        public Capture(Filter VideoDevice) { FrameSize = VideoCaps.MaxFrameSize; }

        public Control PreviewWindow { get; set; }
        public double FrameRate { get; set; }
        public Size FrameSize { get; set; }
        public VideoCapabilities VideoCaps { get; } = new VideoCapabilities();

        /// <summary>
        /// Every frame here is a new blank white bitmap of FrameSize, not an image taken from a
        /// camera.
        /// </summary>
        Bitmap Frame()
        {
            var b = new Bitmap(FrameSize.Width, FrameSize.Height);
            using (var g = Graphics.FromImage(b)) g.Clear(Color.White);
            return b;
        }

        public void RenderPreview()
        {
            PreviewWindow.BackgroundImageLayout = ImageLayout.Zoom;
            PreviewWindow.BackgroundImage = Frame();
        }

        public void CaptureFrame() => FrameCaptureComplete?.Invoke(Frame());

        public void DisposeCapture() { if (PreviewWindow != null) PreviewWindow.BackgroundImage = null; }

        public void Dispose() => DisposeCapture();
    }
}
