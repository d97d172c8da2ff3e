/*
 * User control defined wholly in XAML; its constructor just loads the markup, and it has no logic
 * of its own.
 */
using System.Windows;
using System.Windows.Controls;

namespace Knots.Controls
{
    /// <summary>
    /// Interaction logic for EpitrochoidValuesGrid.xaml
    /// </summary>
    public partial class EpitrochoidValuesGrid : UserControl
    {
        public EpitrochoidValuesGrid()
        {
            InitializeComponent();
        }
    }
}
