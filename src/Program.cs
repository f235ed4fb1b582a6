using System;
using System.Media;
using System.Windows.Forms;

namespace Memory
{
}
