/*
 * User control whose layout comes entirely from its XAML; the code only loads that markup when the
 * control is built.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Animation;

namespace Knots.Controls
{
    /// <summary>
    /// Interaction logic for EpitrochoidBoxesGrid.xaml
    /// </summary>
    public partial class EpitrochoidBoxesGrid : UserControl
    {
        public EpitrochoidBoxesGrid()
        {
            InitializeComponent();
        }

    }
}
