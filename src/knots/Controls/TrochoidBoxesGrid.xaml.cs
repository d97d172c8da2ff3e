/*
 * User control whose content and behaviour come from its XAML; the code here only loads that
 * markup.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Animation;

namespace Knots.Controls
{
    /// <summary>
    /// Interaction logic for TrochoidBoxesGrid.xaml
    /// </summary>
    public partial class TrochoidBoxesGrid : UserControl
    {
        public TrochoidBoxesGrid()
        {
            InitializeComponent();
        }

    }
}
