using System.AddIn.Contract;

namespace CalculatorContracts {
/// <summary>
/// The calculator contract that an add-in implements and that crosses the add-in boundary.
/// </summary>
public interface ICalculatorContract : IContract
{
    double Add(double a, double b);
    double Subtract(double a, double b);
    double Multiply(double a, double b);
    double Divide(double a, double b);
}
}
