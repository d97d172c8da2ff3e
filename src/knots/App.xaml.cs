using System.Windows;

namespace Knots
{
    public partial class App : Application
    {
    }
}
