/*
 * User control built only from its XAML; the constructor loads that markup and nothing more.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Animation;

namespace Knots.Controls
{
    /// <summary>
    /// Interaction logic for ToroidBoxesGrid.xaml
    /// </summary>
    public partial class ToroidBoxesGrid : UserControl
    {
        public ToroidBoxesGrid()
        {
            InitializeComponent();
        }

    }
}
