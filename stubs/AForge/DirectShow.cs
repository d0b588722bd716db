// Stand-in for the camera library's device access (AForge.Video.DirectShow). There is no
// DirectShow here: the device list holds one stand-in camera whose frames are generated pictures
// (a moving bar, the time and a frame counter), drawn by a timer loop on a background thread.

using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Imaging;
using System.Globalization;
using System.Threading;
using AForge.Video;

namespace AForge.Video.DirectShow
{
    public static class FilterCategory
    {
        public static readonly Guid VideoInputDevice = new Guid("1e0d3a52-6f2b-4c3e-9a57-2b7c4d10a001");
    }

    public class FilterInfo
    {
        internal FilterInfo(string name, string monikerString)
        {
            Name = name;
            MonikerString = monikerString;
        }

        public string Name { get; private set; }

        public string MonikerString { get; private set; }
    }

    /// <summary>The devices of a category: one stand-in camera for VideoInputDevice, else none.</summary>
    public class FilterInfoCollection : ReadOnlyCollection<FilterInfo>
    {
        public FilterInfoCollection(Guid category)
            : base(Devices(category))
        {
        }

        private static IList<FilterInfo> Devices(Guid category)
        {
            var list = new List<FilterInfo>();
            if (category == FilterCategory.VideoInputDevice)
                list.Add(new FilterInfo(VideoCaptureDevice.StandInName, VideoCaptureDevice.StandInMoniker));
            return list;
        }
    }

    public class VideoCapabilities
    {
        internal VideoCapabilities(Size frameSize, int averageFrameRate)
        {
            FrameSize = frameSize;
            AverageFrameRate = averageFrameRate;
        }

        public Size FrameSize { get; private set; }

        public int AverageFrameRate { get; private set; }
    }

    /// <summary>The stand-in camera: generates frames of DesiredFrameSize at about 15 per second.</summary>
    public class VideoCaptureDevice : IVideoSource
    {
        internal const string StandInName = "Test pattern camera (stand-in)";
        internal const string StandInMoniker = "@stand-in:test-pattern";
        private const int FrameRate = 15;

        private readonly object sync = new object();
        private Thread thread;
        private ManualResetEvent stopEvent;
        private int frameCount;

        public VideoCaptureDevice(string deviceMoniker)
        {
            Source = deviceMoniker;
            // Whatever the moniker names, the capabilities here are always these three sizes at 15
            // frames per second, whereas the library reads them from the camera the moniker points
            // to.
            VideoCapabilities = new[]
            {
                new VideoCapabilities(new Size(320, 240), FrameRate),
                new VideoCapabilities(new Size(640, 480), FrameRate),
                new VideoCapabilities(new Size(800, 600), FrameRate)
            };
        }

        public event NewFrameEventHandler NewFrame;

        public string Source { get; private set; }

        public VideoCapabilities[] VideoCapabilities { get; private set; }

        /// <summary>Size of the frames; an empty size gives 640x480.</summary>
        public Size DesiredFrameSize { get; set; }

        public bool IsRunning
        {
            get
            {
                lock (sync) return thread != null && thread.IsAlive;
            }
        }

        public void Start()
        {
            lock (sync)
            {
                if (thread != null && thread.IsAlive) return;
                // The previous loop has ended, so its stop event is no longer waited on.
                if (stopEvent != null) stopEvent.Close();
                stopEvent = new ManualResetEvent(false);
                thread = new Thread(Run) { IsBackground = true, Name = "stand-in camera" };
                thread.Start(stopEvent);
            }
        }

        public void SignalToStop()
        {
            lock (sync)
            {
                if (stopEvent != null) stopEvent.Set();
            }
        }

        public void WaitForStop()
        {
            Thread t;
            lock (sync) t = thread;
            if (t != null) t.Join();
            lock (sync)
            {
                if (thread == t) thread = null;
            }
        }

        private void Run(object state)
        {
            var stop = (ManualResetEvent)state;
            int interval = 1000 / FrameRate;
            // Frames are drawn here rather than captured, so nothing can fail: the stub raises no
            // error and has none of the library's VideoSourceError or PlayingFinished events.
            while (!stop.WaitOne(interval))
            {
                Size size = DesiredFrameSize.Width > 0 && DesiredFrameSize.Height > 0 ? DesiredFrameSize : new Size(640, 480);
                using (Bitmap frame = DrawFrame(size, ++frameCount))
                {
                    NewFrameEventHandler h = NewFrame;
                    if (h != null) h(this, new NewFrameEventArgs(frame));
                }
            }
        }

        private static Bitmap DrawFrame(Size size, int number)
        {
            var bmp = new Bitmap(size.Width, size.Height, PixelFormat.Format24bppRgb);
            using (Graphics g = Graphics.FromImage(bmp))
            using (var back = new LinearGradientBrush(new Rectangle(Point.Empty, size), Color.SteelBlue, Color.MidnightBlue, LinearGradientMode.Vertical))
            using (var font = new Font(FontFamily.GenericSansSerif, Math.Max(size.Height / 16f, 8f), FontStyle.Bold, GraphicsUnit.Pixel))
            {
                g.FillRectangle(back, 0, 0, size.Width, size.Height);

                // The bar crosses the frame in three seconds.
                int barWidth = Math.Max(size.Width / 12, 4);
                int x = (int)((DateTime.Now.TimeOfDay.TotalMilliseconds % 3000) / 3000 * (size.Width + barWidth)) - barWidth;
                g.FillRectangle(Brushes.Orange, x, 0, barWidth, size.Height);

                string text = DateTime.Now.ToString("HH:mm:ss.f", CultureInfo.InvariantCulture) + Environment.NewLine +
                              "frame " + number.ToString(CultureInfo.InvariantCulture) + Environment.NewLine + StandInName;
                g.DrawString(text, font, Brushes.Black, 11, 11);
                g.DrawString(text, font, Brushes.White, 10, 10);
            }
            return bmp;
        }
    }
}
