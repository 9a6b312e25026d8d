void setup() {
  size(400, 400);
}

void draw() {
}
