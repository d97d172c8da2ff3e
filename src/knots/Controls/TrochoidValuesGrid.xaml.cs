/*
 * User control defined in XAML only; the constructor loads the markup, and there is no further
 * logic.
 */
using System.Windows;
using System.Windows.Controls;

namespace Knots.Controls
{
    /// <summary>
    /// Interaction logic for TrochoidValuesGrid.xaml
    /// </summary>
    public partial class TrochoidValuesGrid : UserControl
    {
        public TrochoidValuesGrid()
        {
            InitializeComponent();
        }
    }
}
