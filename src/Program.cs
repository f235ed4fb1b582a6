using System;
using System.Media;
using System.Windows.Forms;

namespace Memory
{
    /// <summary>
    /// Underlying values run 0 to 3 in declaration order.
    /// </summary>
    enum PlayColor { Red, Green, Blue, Yellow }
    /// <summary>
    /// Difficulty levels, from 0 for Easy to 2 for Hard.
    /// </summary>
    enum PlayInterval { Easy, Medium, Hard }
}
