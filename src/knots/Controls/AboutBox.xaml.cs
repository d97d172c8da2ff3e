/*
 * About window whose only behaviour is closing itself when its GotIt button is clicked; everything
 * else comes from its XAML.
 */
using System.Windows;
using System.Windows.Controls;

namespace Knots.Controls
{
    /// <summary>
    /// Interaction logic for AboutBox.xaml
    /// </summary>
    public partial class AboutBox : Window
    {
        public AboutBox()
        {
            InitializeComponent();
        }

        private void GotIt_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }
    }
}
