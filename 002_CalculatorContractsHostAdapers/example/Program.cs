using System;
using System.Globalization;
using CalculatorContracts;
using CalculatorContractsHAV;
using CalculatorContractsHostAdapers;

namespace CalculatorHost {
/// <summary>
/// Does the host's part of the pipeline: wraps an add-in's contract in the host adapter and
/// uses it only as a Calculator. Usage: CalculatorHost.exe a b
/// </summary>
public static class Program
{
    public static void Main(string[] args)
    {
        double a = double.Parse(args[0], CultureInfo.InvariantCulture);
        double b = double.Parse(args[1], CultureInfo.InvariantCulture);
        Calculator calculator = new CalculatorContractToViewHostAdapter(new CalculatorAddIn());
        Console.WriteLine("{0} + {1} = {2}", a, b, calculator.Add(a, b));
        Console.WriteLine("{0} - {1} = {2}", a, b, calculator.Subtract(a, b));
        Console.WriteLine("{0} * {1} = {2}", a, b, calculator.Multiply(a, b));
        Console.WriteLine("{0} / {1} = {2}", a, b, calculator.Divide(a, b));
    }
}

/// <summary>
/// The add-in's side: plain arithmetic behind the contract.
/// </summary>
public class CalculatorAddIn : ICalculatorContract
{
    private int _nextToken;

    public double Add(double a, double b) { return a + b; }
    public double Subtract(double a, double b) { return a - b; }
    public double Multiply(double a, double b) { return a * b; }
    public double Divide(double a, double b) { return a / b; }

    public int AcquireLifetimeToken()
    {
        return ++_nextToken;
    }

    public void RevokeLifetimeToken(int token)
    {
        // Nothing to release: this add-in lives in the host's own process.
    }
}
}
