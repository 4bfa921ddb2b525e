namespace CalculatorContractsHAV {
/// <summary>
/// The host's view of a calculator add-in: the host calls these, and an adapter forwards
/// them to the add-in's contract.
/// </summary>
public abstract class Calculator
{
    public abstract double Add(double a, double b);
    public abstract double Subtract(double a, double b);
    public abstract double Multiply(double a, double b);
    public abstract double Divide(double a, double b);
}
}
