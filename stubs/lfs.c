/* Stand-in for the game, Live for Speed, built as a program named LFS so that it runs as a process
 * named LFS, as the game does. It reads lines "CAR RPM" (for example "XRT 7600") on standard input
 * and sends each as a 92-byte OutGauge packet to 127.0.0.1 on the port given on its command line
 * (35555 when none is given). Usage: ./LFS [port] */
#include <arpa/inet.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/socket.h>
#include <time.h>

int main(int argc, char **argv)
{
    struct sockaddr_in to = { .sin_family = AF_INET };
    char line[128], car[5];
    float rpm;
    int sock = socket(AF_INET, SOCK_DGRAM, 0);

    to.sin_port = htons(argc > 1 ? atoi(argv[1]) : 35555);
    to.sin_addr.s_addr = htonl(INADDR_LOOPBACK);
    while (fgets(line, sizeof line, stdin)) {
        unsigned char packet[92] = { 0 };
        uint32_t time_ms = (uint32_t)(clock() * 1000 / CLOCKS_PER_SEC);
        if (sscanf(line, "%4s %f", car, &rpm) != 2)
            continue;
        /* Little-endian, as the game lays it out: Time at 0, Car at 4, RPM at 16. */
        memcpy(packet, &time_ms, 4);
        strncpy((char *)packet + 4, car, 4);
        memcpy(packet + 16, &rpm, 4);
        sendto(sock, packet, sizeof packet, 0, (struct sockaddr *)&to, sizeof to);
    }
    return 0;
}
