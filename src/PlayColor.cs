/*
 * Four color values, numbered zero to three in declaration order.
 */
#region

using System;

#endregion

namespace Memory
{
    internal enum PlayColor
    {
        Red,
        Green,
        Blue,
        Yellow
    }
}
