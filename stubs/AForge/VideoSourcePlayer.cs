// Stand-in for the camera library's player control (AForge.Controls.VideoSourcePlayer): drives a
// video source, shows its latest frame scaled to fit, and raises NewFrame for every frame shown.
// Frames are handed to the control's thread without waiting, so stopping from the UI thread
// never waits on a frame handler.

using System;
using System.ComponentModel;
using System.Drawing;
using System.Threading;
using System.Windows.Forms;
using AForge.Video;

namespace AForge.Controls
{
    public class VideoSourcePlayer : Control
    {
        private IVideoSource videoSource;
        private Bitmap currentFrame;
        private int framePending;

        public VideoSourcePlayer()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.UserPaint | ControlStyles.ResizeRedraw, true);
            BackColor = Color.Black;
            ForeColor = Color.White;
        }

        public delegate void NewFrameHandler(object sender, ref Bitmap image);

        /// <summary>Raised on the control's thread for each frame before it is shown.</summary>
        public event NewFrameHandler NewFrame;

        [Browsable(false), DefaultValue(null)]
        public IVideoSource VideoSource
        {
            get { return videoSource; }
            set
            {
                if (ReferenceEquals(value, videoSource)) return;
                if (videoSource != null)
                {
                    videoSource.NewFrame -= OnSourceFrame;
                    videoSource.SignalToStop();
                }
                videoSource = value;
                if (videoSource != null)
                    videoSource.NewFrame += OnSourceFrame;
                SetFrame(null);
            }
        }

        [Browsable(false)]
        public bool IsRunning
        {
            get { return videoSource != null && videoSource.IsRunning; }
        }

        public void Start()
        {
            if (videoSource != null) videoSource.Start();
        }

        public void SignalToStop()
        {
            if (videoSource != null) videoSource.SignalToStop();
        }

        public void WaitForStop()
        {
            if (videoSource != null) videoSource.WaitForStop();
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            Graphics g = e.Graphics;
            g.Clear(BackColor);
            Rectangle area = ClientRectangle;
            if (currentFrame != null)
            {
                float scale = Math.Min((float)area.Width / currentFrame.Width, (float)area.Height / currentFrame.Height);
                var size = new Size((int)(currentFrame.Width * scale), (int)(currentFrame.Height * scale));
                g.DrawImage(currentFrame, new Rectangle(area.X + (area.Width - size.Width) / 2, area.Y + (area.Height - size.Height) / 2, size.Width, size.Height));
            }
            else
            {
                using (var format = new StringFormat { Alignment = StringAlignment.Center, LineAlignment = StringAlignment.Center })
                using (var brush = new SolidBrush(ForeColor))
                    g.DrawString(videoSource == null ? "Not connected" : "Connecting ...", Font, brush, area, format);
            }
            using (var pen = new Pen(Color.DimGray))
                g.DrawRectangle(pen, 0, 0, area.Width - 1, area.Height - 1);
            base.OnPaint(e);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                VideoSource = null;
                SetFrame(null);
            }
            base.Dispose(disposing);
        }

        // Called on the source's thread. At most one frame waits for the control's thread; frames
        // arriving meanwhile are dropped.
        private void OnSourceFrame(object sender, NewFrameEventArgs e)
        {
            if (!IsHandleCreated || IsDisposed) return;
            if (Interlocked.CompareExchange(ref framePending, 1, 0) != 0) return;
            var frame = (Bitmap)e.Frame.Clone();
            try
            {
                BeginInvoke(new Action<object, Bitmap>(DeliverFrame), sender, frame);
            }
            catch (InvalidOperationException)
            {
                frame.Dispose();
                Interlocked.Exchange(ref framePending, 0);
            }
        }

        private void DeliverFrame(object source, Bitmap frame)
        {
            Interlocked.Exchange(ref framePending, 0);
            if (IsDisposed || !ReferenceEquals(source, videoSource) || !videoSource.IsRunning)
            {
                frame.Dispose();
                return;
            }
            // The library raises NewFrame on the video source's thread for every frame; this stub
            // raises it on the control's thread, and only for frames that were not dropped while
            // another was pending.
            NewFrameHandler h = NewFrame;
            if (h != null) h(this, ref frame);
            SetFrame(frame);
        }

        private void SetFrame(Bitmap frame)
        {
            Bitmap old = currentFrame;
            currentFrame = frame;
            if (old != null && !ReferenceEquals(old, frame)) old.Dispose();
            Invalidate();
        }
    }
}
