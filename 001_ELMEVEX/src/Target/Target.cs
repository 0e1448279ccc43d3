/*
 * Main builds one Program and calls Test5A, then Test5B. Each makes a fresh Random and throws away
 * one draw, and Test5B then returns a fixed 42. Main calls none of the other classes or members.
 */
using System;

namespace target
{
public class Dummy {
    public virtual void Moo() {
        Console.WriteLine("super");
    }
}

public class DummyA : Dummy {
    public override void Moo() {
        Console.WriteLine("dummy a");
    }
}

/// <summary>
/// Adds no members, so Moo on a DummySub prints "dummy a" through DummyA's override.
/// </summary>
public class DummySub : DummyA {
}

public class EnKlasseMedEnHelMasseSkrammel
{
	public int XXX = 7;

    public event EventHandler _event;

	public void JJJ()
	{}

    internal string GGG(int x) { return "GGG"; }
    internal string DDD {
        get { return "DDD"; }
        set { }
    }

    internal class NestedSkrammel {
        private int x = 3;
    }
}

internal class Program2
{
    public void TJJ() {
        Console.WriteLine("TJJ here");
    }
}

public class Program
{
    private string s = "HEY";

    public void TAA() {
        // No separator is added, so this prints "TAA() is hereHEY".
        Console.WriteLine("TAA() is here" + s);
    }
    public int TBB(int x) {
        Console.WriteLine("TBB() is here");
        return 7;
    }
    public string TCC(int x, int y) {
        Console.WriteLine("TCC() is here");
        return "TCC";
    }

    public void Test5A() {
        var rnd = new Random();
        rnd.Next();
    }

    public int Test5B() {
        var rnd = new Random();
        rnd.Next();
        return 42;
    }

    private static void Main(string[] args) {
        var p = new Program();
        p.Test5A();
        p.Test5B();
    }
}
}
