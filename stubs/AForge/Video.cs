// Stand-in for the camera library's video source contract (AForge.Video): the interface a player
// drives and the frame event a source raises.

using System;
using System.Drawing;

namespace AForge.Video
{
    public delegate void NewFrameEventHandler(object sender, NewFrameEventArgs eventArgs);

    public class NewFrameEventArgs : EventArgs
    {
        public NewFrameEventArgs(Bitmap frame)
        {
            Frame = frame;
        }

        /// <summary>The frame; it belongs to the source and is disposed after the event.</summary>
        public Bitmap Frame { get; private set; }
    }

    public interface IVideoSource
    {
        /// <summary>Raised on the source's own thread for every frame.</summary>
        event NewFrameEventHandler NewFrame;

        bool IsRunning { get; }

        void Start();

        void SignalToStop();

        void WaitForStop();
    }
}
