// Stand-in for TaskbarHide, which hides or shows the Windows taskbar and start button. There is
// no such shell here: it only tells on standard error what it would have done.
using System;

namespace TaskbarHide
{
    public static class Taskbar
    {
        public static void ToggleBarAndButton(bool visible)
        {
            Console.Error.WriteLine(visible ? "TaskbarHide: taskbar and start button shown" : "TaskbarHide: taskbar and start button hidden");
        }
    }
}
