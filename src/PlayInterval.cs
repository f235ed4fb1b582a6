/*
 * Three interval values, Easy, Medium and Hard, numbered zero to two.
 */
#region

using System;

#endregion

namespace Memory
{
    internal enum PlayInterval
    {
        Easy,
        Medium,
        Hard
    }
}
