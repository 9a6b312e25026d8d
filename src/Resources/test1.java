import processing.core.PApplet;

public class test1 extends PApplet {
    public void setup() {
        size(400, 400);
    }

    public void draw() {
    }

    public static void main(String[] args) {
        PApplet.main(new String[] { "test1" });
    }
}
