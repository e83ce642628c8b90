// Stand-in for the vendor's performance counter control
// (AxFVXCOMPERFORMANCECOUNTERLib.AxFvxPerformanceCounter), which can't be had here.
using System.Diagnostics;

namespace AxFVXCOMPERFORMANCECOUNTERLib
{
    public class AxFvxPerformanceCounter : Stubs.StandInControl
    {
        readonly Stopwatch watch = new Stopwatch();

        public void StartCount()
        {
            watch.Restart();
        }

        /// <summary>
        /// Gives the milliseconds since StartCount.
        /// </summary>
        public void StopCount(ref double time)
        {
            watch.Stop();
            time = watch.Elapsed.TotalMilliseconds;
        }
    }
}
